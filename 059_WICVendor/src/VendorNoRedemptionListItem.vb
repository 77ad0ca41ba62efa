''' <summary>
''' Represents one vendor row with id, trade name, physical address, paid and contract dates and a
''' current status string, as a BPDS business object. VendorNoRedemptionListItems gives typed
''' indexed access to a collection of them. Construction runs InitObject, which assigns the field
''' mappings from Mapping.VendorNoRedemptionListItemMapping, loads FieldValues from them and resets
''' each of the nine backing fields. VendorNoActivity loads the same mapping list.
''' </summary>
Public Class VendorNoRedemptionListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "  Properties "
    Private mVendorId As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mTradeName As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal Value As String)
            mTradeName = Value
        End Set
    End Property

    Private mPhysicalAddress1 As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress1 = Value
        End Set
    End Property

    Private mPhysicalCity As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal Value As String)
            mPhysicalCity = Value
        End Set
    End Property

    Private mPhysicalState As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property PhysicalState() As String
        Get
            Return mPhysicalState
        End Get
        Set(ByVal Value As String)
            mPhysicalState = Value
        End Set
    End Property

    Private mPhysicalZip As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property PhysicalZip() As String
        Get
            Return mPhysicalZip
        End Get
        Set(ByVal Value As String)
            mPhysicalZip = Value
        End Set
    End Property

    ''' <summary>
    ''' Date value types: after construction both PaidDate and ContractDate read as Date.MinValue
    ''' until set.
    ''' </summary>
    Private mPaidDate As Date
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As Date)
            mPaidDate = Value
        End Set
    End Property

    Private mContractDate As Date
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property ContractDate() As Date
        Get
            Return mContractDate
        End Get
        Set(ByVal Value As Date)
            mContractDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Any string is stored as given; the setter checks no allowed values.
    ''' </summary>
    Private mCurrentStatus As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property CurrentStatus() As String
        Get
            Return mCurrentStatus
        End Get
        Set(ByVal Value As String)
            mCurrentStatus = Value
        End Set
    End Property


#End Region
#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before the next line passes it to FieldValues.Load, or
        ' the load would use the previous list.
        Me.FieldMappings = Mapping.VendorNoRedemptionListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        ' Each string field is set to "", so its getter returns empty rather than Nothing on a new
        ' item.
        mVendorId = ""
        mTradeName = ""
        mPhysicalAddress1 = ""
        mPhysicalCity = ""
        mPhysicalState = ""
        mPhysicalZip = ""
        ' Nothing stores Date.MinValue, so an unset date cannot be told apart from one explicitly
        ' set to Date.MinValue.
        mPaidDate = Nothing
        mContractDate = Nothing
        mCurrentStatus = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class VendorNoRedemptionListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base Item by name, so this typed indexer applies only through a
    ''' VendorNoRedemptionListItems reference. A base-typed reference reaches the base Item.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorNoRedemptionListItem
        Get
            ' DirectCast throws InvalidCastException if the stored element is not a
            ' VendorNoRedemptionListItem or a subclass.
            Return DirectCast(MyBase.Item(index), VendorNoRedemptionListItem)
        End Get
        Set(ByVal Value As VendorNoRedemptionListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
