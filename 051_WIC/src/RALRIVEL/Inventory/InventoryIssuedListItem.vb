' Models one row of an issued-inventory listing, combining issue data such as ids, dates and
' quantity with product, serial number, counselor, tracking, return and status details. The
' constructor runs InitObject, which binds the mappings from InventoryIssuedListItemMapping, loads
' FieldValues from them and gives most backing fields zero, empty, False or Date.MinValue starting
' values. Unlike the sibling business objects, Verify enforces two rules: a Quantity of 0 and a
' ProductId of 0 each add a Failure entry to BrokenRules, with message text looked up through
' WIC.Common.ResourceManager.
Option Explicit On
Option Strict On

Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

    ''' <summary>
    ''' Unlike the other inventory classes, this one has no audit stamp fields; it carries text
    ''' fields such as ProductName, CounselorName and SubClass instead.
    ''' </summary>
    Public Class InventoryIssuedListItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "

        Private mInventoryIssuedId As Integer
        Private mInventoryId As Integer
        Private mCustomerId As Integer
        Private mProductId As Integer
        Private mProductName As String
        Private mIssuedDate As Date
        Private mQuantity As Integer
        Private mSerialNumber As String
        Private mReturnedDate As Date
        Private mSubClass As String
        Private mCounselorName As String
        Private mIsTracked As Boolean
        Private mReturnDate As Date
        ''' <summary>
        ''' mReturnDateString is a text field kept apart from mReturnedDate; this class never
        ''' synchronizes the two.
        ''' </summary>
        Private mReturnDateString As String
        Private mDateReturnedToManufacturer As Date
        Private mReturnReasonCode As String
        Private mNotes As String
        Private mInventoryItemId As Integer
        Private mStatus As String

#End Region

#Region "  Properties  "

        Public Property Status() As String
            Get
                Return mStatus
            End Get
            Set(ByVal Value As String)
                mStatus = Value
            End Set
        End Property


        Public Property InventoryItemId() As Integer
            Get
                Return mInventoryItemId
            End Get
            Set(ByVal Value As Integer)
                mInventoryItemId = Value
            End Set
        End Property

        Public Property InventoryIssuedId() As Integer
            Get
                Return mInventoryIssuedId
            End Get
            Set(ByVal Value As Integer)
                mInventoryIssuedId = Value
            End Set
        End Property

        Public Property InventoryId() As Integer
            Get
                Return mInventoryId
            End Get
            Set(ByVal Value As Integer)
                mInventoryId = Value
            End Set
        End Property

        Public Property CustomerId() As Integer
            Get
                Return mCustomerId
            End Get
            Set(ByVal Value As Integer)
                mCustomerId = Value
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

        Public Property IssuedDate() As Date
            Get
                Return mIssuedDate
            End Get
            Set(ByVal Value As Date)
                mIssuedDate = Value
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

        Public Property SerialNumber() As String
            Get
                Return mSerialNumber
            End Get
            Set(ByVal Value As String)
                mSerialNumber = Value
            End Set
        End Property

        Public Property ReturnedDate() As Date
            Get
                Return mReturnedDate
            End Get
            Set(ByVal Value As Date)
                mReturnedDate = Value
            End Set
        End Property

        ''' <summary>
        ''' The property name ReturnedDateString differs from its field mReturnDateString; setting
        ''' it does not change ReturnedDate.
        ''' </summary>
        Public Property ReturnedDateString() As String
            Get
                Return mReturnDateString
            End Get
            Set(ByVal value As String)
                mReturnDateString = value
            End Set
        End Property


        Public Property SubClass() As String
            Get
                Return mSubClass
            End Get
            Set(ByVal Value As String)
                mSubClass = Value
            End Set
        End Property

        Public Property CounselorName() As String
            Get
                Return mCounselorName
            End Get
            Set(ByVal Value As String)
                mCounselorName = Value
            End Set
        End Property

        Public Property IsTracked() As Boolean
            Get
                Return mIsTracked
            End Get
            Set(ByVal Value As Boolean)
                mIsTracked = Value
            End Set
        End Property

        Public Property ProductName() As String
            Get
                Return mProductName
            End Get
            Set(ByVal Value As String)
                mProductName = Value
            End Set
        End Property

        Public Property DateReturnedToManufacturer() As Date
            Get
                Return mDateReturnedToManufacturer
            End Get
            Set(ByVal Value As Date)
                mDateReturnedToManufacturer = Value
            End Set
        End Property

        Public Property ReturnReasonCode() As String
            Get
                Return mReturnReasonCode
            End Get
            Set(ByVal Value As String)
                mReturnReasonCode = Value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return mNotes
            End Get
            Set(ByVal Value As String)
                mNotes = Value
            End Set
        End Property
#End Region

#Region "  Constructors  "

        Public Sub New()
            MyBase.New()

            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        ''' <summary>
        ''' FieldMappings is set before FieldValues.Load because Load is passed that property.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' This sub initializes the object.

            MyBase.FieldMappings = InventoryIssuedListItemMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            ' Ids start at 0, and mQuantity below does too, so a freshly built object fails both
            ' Verify checks until Quantity and ProductId are set.
            mInventoryIssuedId = 0
            mInventoryItemId = 0
            mInventoryId = 0
            mCustomerId = 0
            mProductId = 0
            ' Date.MinValue here is the same value the other classes reach with the #12:00:00 AM#
            ' literal.
            mIssuedDate = Date.MinValue
            mQuantity = 0
            ' Strings start as String.Empty rather than Nothing, so callers can read them without
            ' null checks on a new object.
            mSerialNumber = String.Empty
            mReturnedDate = Date.MinValue
            mSubClass = String.Empty
            mCounselorName = String.Empty
            mIsTracked = False
            mNotes = String.Empty
            mReturnReasonCode = String.Empty
            mStatus = String.Empty
        End Sub


        ''' <summary>
        ''' A new ResourceManager is built on each call to fetch the two messages by number; this
        ''' method only adds to BrokenRules and never clears it.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

            Dim oResources As New WIC.Common.ResourceManager

            ' Only exactly 0 is rejected, so a negative Quantity passes. For example, Quantity 0
            ' with ProductId 7 yields one Failure tagged "Quantity".
            If Me.Quantity = 0 Then
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, oResources.GetString(10219), String.Empty, "Quantity")
            End If

            ' Checked independently of Quantity, so Quantity 0 and ProductId 0 together add two
            ' Failure entries; this one is tagged "Item", not "ProductId".
            If Me.ProductId = 0 Then
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, oResources.GetString(10218), String.Empty, "Item")
            End If

        End Sub
#End Region

    End Class

End Namespace
