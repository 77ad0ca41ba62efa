''' <summary>
''' Holds one vendor record with id, trade name, two physical address lines, city, state, zip and a
''' paid date, and gives typed indexed access to a collection of them. The collection is declared
''' ahead of the item class; VB resolves types across the file, so the order has no effect.
''' Constructing a VendorNoActivity calls InitObject, which loads FieldValues from a mapping list
''' and blanks each field.
''' </summary>
Public Class VendorNoActivities
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorNoActivity
        Get
            ' DirectCast throws InvalidCastException if the stored element is not a
            ' VendorNoActivity or a subclass of it.
            Return DirectCast(MyBase.Item(index), VendorNoActivity)
        End Get
        Set(ByVal Value As VendorNoActivity)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

''' <summary>
''' Has the same string-and-date shape as VendorNoRedemptionListItem, except that it adds
''' PhysicalAddress2 and has no ContractDate or CurrentStatus.
''' </summary>
Public Class VendorNoActivity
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

    Private mPhysicalAddress2 As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress2 = Value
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
    ''' A Date value type: when no paid date is set it reads as Date.MinValue, not Nothing.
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

#End Region
#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Loads the VendorNoRedemptionListItemMapping list rather than one named for this class,
        ' so FieldValues here follow that mapping. Any change to that list affects both classes.
        Me.FieldMappings = Mapping.VendorNoRedemptionListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        ' Strings start as "", so property reads never return Nothing before a value is assigned.
        mVendorId = ""
        mTradeName = ""
        mPhysicalAddress1 = ""
        mPhysicalAddress2 = ""
        mPhysicalCity = ""
        mPhysicalState = ""
        mPhysicalZip = ""
        mPaidDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
