''' <summary>
''' A store whose price list is pending, with its address, telephone and price list date.
''' </summary>
Public Class VendorPendingPriceListItem
    Inherits DRALENIA.BPDS.BusinessObject


    Private mVendorId As String
    ''' <summary>
    ''' Both accessors pass values straight through with no checks, so a caller can still store
    ''' Nothing here after InitObject has set the field to "". The same holds for every string
    ''' property below.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mTradeName As String
    Public Property TradeName() As String
        Get
            Return Me.mTradeName
        End Get
        Set(ByVal Value As String)
            Me.mTradeName = Value
        End Set
    End Property


    Private mPhysicalAddressone As String
    Public Property PhysicalAddressone() As String
        Get
            Return Me.mPhysicalAddressone
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalAddressone = Value
        End Set
    End Property

    Private mPhysicalAddresstwo As String
    Public Property PhysicalAddresstwo() As String
        Get
            Return Me.mPhysicalAddresstwo
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalAddresstwo = Value
        End Set
    End Property

    Private mPhysicalCity As String
    Public Property PhysicalCity() As String
        Get
            Return Me.mPhysicalCity
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalCity = Value
        End Set
    End Property

    Private mPhysicalZipcode As String
    Public Property PhysicalZipcode() As String
        Get
            Return Me.mPhysicalZipcode
        End Get
        Set(ByVal Value As String)
            Me.mPhysicalZipcode = Value
        End Set
    End Property

    Private mTelePhone As String
    Public Property TelePhone() As String
        Get
            Return Me.mTelePhone
        End Get
        Set(ByVal Value As String)
            Me.mTelePhone = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds DateTime.MinValue when unset, never Nothing.
    ''' </summary>
    Private mPriceListDate As Date
    ''' <summary>
    ''' Because Date is a value type, code that reads this property gets DateTime.MinValue, not
    ''' Nothing, when no price list date has been assigned.
    ''' </summary>
    Public Property PriceListDate() As Date
        Get
            Return Me.mPriceListDate
        End Get
        Set(ByVal Value As Date)
            Me.mPriceListDate = Value
        End Set
    End Property


#Region " Base Overrides "

    ''' <summary>
    ''' The constructor sets no fields itself. The empty-string and MinValue defaults are set only
    ''' in InitObject.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets the mapping, then loads the field values, then applies defaults. String fields become
    ''' "" and PriceListDate becomes DateTime.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned first, because the next line passes it to
        ' FieldValues.Load.
        Me.FieldMappings = Mapping.VendorPendingPriceListItemsMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        ' Empty strings let callers read each text property without a null check, as long as no
        ' setter has stored Nothing.
        Me.mVendorId = ""
        Me.mTradeName = ""
        Me.mPhysicalAddressone = ""
        Me.mPhysicalAddresstwo = ""
        Me.mPhysicalCity = ""
        Me.mPhysicalZipcode = ""
        Me.mTelePhone = ""
        ' Assigning Nothing to a Date gives the type's default value, DateTime.MinValue, so the
        ' field never becomes null.
        Me.mPriceListDate = Nothing
    End Sub 'InitObject

    ''' <summary>
    ''' Verify runs no checks, so no combination of field values is rejected here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class


''' <summary>
''' The collection wraps the base collection and casts elements to VendorPendingPriceListItem
''' through its Item indexer.
''' </summary>
Public Class VendorPendingPriceListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer. CType throws InvalidCastException if an element is not a
    ''' VendorPendingPriceListItem.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorPendingPriceListItem
        Get
            Return CType(MyBase.Item(index), VendorPendingPriceListItem)
        End Get
        Set(ByVal Value As VendorPendingPriceListItem)
            ' The parameter type means writes through this indexer store only a
            ' VendorPendingPriceListItem or Nothing. The getter's cast therefore succeeds for
            ' entries set this way.
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
