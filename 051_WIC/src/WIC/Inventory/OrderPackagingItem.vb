' Describes a product in a given packaging, with a quantity, an estimated price and audit fields.
' The constructor runs the base constructor and then InitObject. InitObject sets FieldMappings
' from OrderPackagingItemMapping, loads them into FieldValues, and resets all ten fields.
' OrderPackagingItems gives typed access by index and also allows assignment, passing the new
' element on to the base indexer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class OrderPackagingItem
        Inherits BusinessObject

#Region "Class Variables"
        Private mDescription As String
        Private mProductId As Integer
        ''' <summary>
        ''' Packaging and PackagingName are two separate strings with no link enforced here, so
        ''' setting one leaves the other unchanged.
        ''' </summary>
        Private mPackaging As String
        Private mQuantity As Integer
        ''' <summary>
        ''' EstimatedPrice is a Decimal, so a cent value such as 12.99 is held exactly rather than
        ''' as a binary fraction.
        ''' </summary>
        Private mEstimatedPrice As Decimal
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
        Private mPackagingName As String
#End Region

#Region "Public Properties"

        Public Property Description() As String
            Get
                Return mDescription
            End Get
            Set(ByVal Value As String)
                mDescription = Value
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

        Public Property PackagingName() As String
            Get
                Return mPackagingName
            End Get
            Set(ByVal Value As String)
                mPackagingName = Value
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

        Public Property EstimatedPrice() As Decimal
            Get
                Return mEstimatedPrice
            End Get
            Set(ByVal Value As Decimal)
                mEstimatedPrice = Value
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
        ''' <summary>
        ''' FieldMappings is replaced with this type's mappings before FieldValues.Load reads it.
        ''' Swapping the two lines would hand Load a value this method has not yet set.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = OrderPackagingItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mDescription = ""
            mProductId = 0
            mPackaging = ""
            mPackagingName = ""
            mQuantity = 0
            ' Each string starts as "" and each date as Date.MinValue, so callers compare against
            ' those values rather than testing for Nothing.
            mEstimatedPrice = 0.0
            mCreateUserId = ""
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue
        End Sub

        ''' <summary>
        ''' This method is empty, so no rule on Quantity or EstimatedPrice is enforced when Verify
        ''' is called.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class OrderPackagingItems
        Inherits BusinessObjectCollection

        Default Public Shadows Property Item(ByVal index As Integer) As OrderPackagingItem
            Get
                ' CType fails with InvalidCastException when the stored element is not an
                ' OrderPackagingItem.
                Return CType(MyBase.Item(index), OrderPackagingItem)
            End Get
            Set(ByVal value As OrderPackagingItem)
                ' The setter does no checking of its own. Any OrderPackagingItem value, including
                ' Nothing, is handed to the base indexer.
                MyBase.Item(index) = value
            End Set
        End Property

    End Class


End Namespace
