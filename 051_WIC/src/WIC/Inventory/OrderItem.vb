' Represents one line of an order request: the product, its packaging, a quantity, estimated
' costs, a status with its date, a food-funds flag, and the users and dates of creation and last
' change. The constructor calls the base constructor and then InitObject. InitObject assigns this
' type's field mappings, loads them into FieldValues, and sets every field to zero, an empty
' string, False or Date.MinValue. OrderItems is the typed collection of these lines and, unlike
' most collections here, lets a caller replace an element by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class OrderItem
        Inherits BusinessObject

#Region "Class Variables"
        ''' <summary>
        ''' OrderRequestId ties the line to its parent OrderRequest, and nothing in this class
        ''' checks that the id matches an existing request.
        ''' </summary>
        Private mOrderRequestId As Integer
        Private mOrderItemId As Integer
        Private mProductId As Integer
        Private mPackaging As String
        Private mQuantity As Integer
        ''' <summary>
        ''' EstimatedCostEach and EstimatedCost are stored independently, and nothing here
        ''' multiplies Quantity by the unit cost. For example, with Quantity 3 and EstimatedCostEach
        ''' 2.50, EstimatedCost stays 0 until a caller sets it to 7.50.
        ''' </summary>
        Private mEstimatedCostEach As Decimal
        Private mEstimatedCost As Decimal
        Private mStatusCode As String
        ''' <summary>
        ''' Date fields cannot hold Nothing, so a fresh object holds Date.MinValue in each of them.
        ''' Code that tests whether a date was filled in has to compare against that value.
        ''' </summary>
        Private mStatusDate As Date
        Private mFoodFundsUsed As Boolean
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region "Public Properties"
        Public Property OrderRequestId() As Integer
            Get
                Return mOrderRequestId
            End Get
            Set(ByVal Value As Integer)
                mOrderRequestId = Value
            End Set
        End Property

        Public Property OrderItemId() As Integer
            Get
                Return mOrderItemId
            End Get
            Set(ByVal Value As Integer)
                mOrderItemId = Value
            End Set
        End Property

        Public Property ProductId() As Integer
            Get
                Return mProductId
            End Get
            Set(ByVal Value As Integer)
                mProductId = Value
            End Set
        End Property

        Public Property Packaging() As String
            Get
                Return mPackaging
            End Get
            Set(ByVal Value As String)
                mPackaging = Value
            End Set
        End Property

        Public Property Quantity() As Integer
            Get
                Return mQuantity
            End Get
            Set(ByVal Value As Integer)
                mQuantity = Value
            End Set
        End Property

        Public Property EstimatedCostEach() As Decimal
            Get
                Return mEstimatedCostEach
            End Get
            Set(ByVal Value As Decimal)
                mEstimatedCostEach = Value
            End Set
        End Property

        Public Property EstimatedCost() As Decimal
            Get
                Return mEstimatedCost
            End Get
            Set(ByVal Value As Decimal)
                mEstimatedCost = Value
            End Set
        End Property

        Public Property StatusCode() As String
            Get
                Return mStatusCode
            End Get
            Set(ByVal Value As String)
                mStatusCode = Value
            End Set
        End Property

        Public Property StatusDate() As Date
            Get
                Return mStatusDate
            End Get
            Set(ByVal Value As Date)
                mStatusDate = Value
            End Set
        End Property

        Public Property FoodFundsUsed() As Boolean
            Get
                Return mFoodFundsUsed
            End Get
            Set(ByVal Value As Boolean)
                mFoodFundsUsed = Value
            End Set
        End Property

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property
#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub
#End Region

#Region "Methods"
        Protected Overrides Sub InitObject()
            ' The mappings are set first because FieldValues.Load reads the FieldMappings assigned
            ' on this line.
            FieldMappings = OrderItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mOrderRequestId = 0
            mOrderItemId = 0
            mProductId = 0
            mPackaging = ""
            mQuantity = 0
            ' The 0.0 literal ends up as a Decimal zero in both cost fields.
            mEstimatedCostEach = 0.0
            mEstimatedCost = 0.0
            mStatusCode = ""
            mStatusDate = Date.MinValue
            mFoodFundsUsed = False
            mCreateUserId = ""
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue
        End Sub

        ''' <summary>
        ''' No checks run here, so negative quantities or costs set through the properties are kept
        ''' as given.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class OrderItems
        Inherits BusinessObjectCollection

        Default Public Shadows Property Item(ByVal index As Integer) As OrderItem
            Get

                ' The getter casts the stored element with CType, which throws
                ' InvalidCastException if an object of another type was put into the collection.
                Return CType(MyBase.Item(index), OrderItem)

            End Get
            Set(ByVal value As OrderItem)
                ' The setter passes the element straight to the base indexer without a type check
                ' of its own, so the base collection determines what happens for an out-of-range
                ' index.
                MyBase.Item(index) = value
            End Set
        End Property

#Region "Public Properties"
#End Region

    End Class


End Namespace
