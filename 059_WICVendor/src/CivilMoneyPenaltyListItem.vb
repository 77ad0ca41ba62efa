''' <summary>
''' Holds one row of a civil money penalty listing for a vendor: identification and physical address
''' strings, the penalty date and staff member, disqualification days, and three money amounts. The
''' constructor runs InitObject. InitObject first binds the column mappings from
''' CivilMoneyPenaltyListItemMapping into the base class's FieldValues, then resets every field to
''' an empty or zero value. CivilMoneyPenaltyListItems wraps the base collection with a typed
''' indexer, so rows come back as this class.
''' </summary>
Public Class CivilMoneyPenaltyListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mVendorID As String
    Private mStampNumber As String
    Private mTradeName As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalStateCd As String
    Private mPhysicalZipCode As String
    Private mPenaltyDate As DateTime
    Private mStaffMember As String
    ''' <summary>
    ''' Whole days held as an Integer with no bound, so a zero or negative value is kept exactly as
    ''' assigned.
    ''' </summary>
    Private mDisqDays As Integer
    Private mPenaltyAssessed As Decimal
    Private mAmountRescinedCollected As Decimal
    Private mDateReceived As DateTime
    ''' <summary>
    ''' Stored as set and never derived from the other two amounts. For example, after construction
    ''' with PenaltyAssessed set to 500 and AmountRescinedCollected set to 200, this still reads 0
    ''' until it is assigned, because no setter recomputes it.
    ''' </summary>
    Private mUnPaidBalance As Decimal

    Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal value As String)
            mVendorID = value
        End Set
    End Property
    Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal value As String)
            mStampNumber = value
        End Set
    End Property
    Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal value As String)
            mTradeName = value
        End Set
    End Property
    Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal value As String)
            mPhysicalAddress1 = value
        End Set
    End Property
    Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal value As String)
            mPhysicalAddress2 = value
        End Set
    End Property
    Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal value As String)
            mPhysicalCity = value
        End Set
    End Property
    Property PhysicalStateCd() As String
        Get
            Return mPhysicalStateCd
        End Get
        Set(ByVal value As String)
            mPhysicalStateCd = value
        End Set
    End Property
    Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal value As String)
            mPhysicalZipCode = value
        End Set
    End Property
    Property PenaltyDate() As DateTime
        Get
            Return mPenaltyDate
        End Get
        Set(ByVal value As DateTime)
            mPenaltyDate = value
        End Set
    End Property
    Property StaffMember() As String
        Get
            Return mStaffMember
        End Get
        Set(ByVal value As String)
            mStaffMember = value
        End Set
    End Property
    Property DisqDays() As Integer
        Get
            Return mDisqDays
        End Get
        Set(ByVal value As Integer)
            mDisqDays = value
        End Set
    End Property
    Property PenaltyAssessed() As Decimal
        Get
            Return mPenaltyAssessed
        End Get
        Set(ByVal value As Decimal)
            mPenaltyAssessed = value
        End Set
    End Property
    Property AmountRescinedCollected() As Decimal
        Get
            Return mAmountRescinedCollected
        End Get
        Set(ByVal value As Decimal)
            mAmountRescinedCollected = value
        End Set
    End Property
    Property DateReceived() As DateTime
        Get
            Return mDateReceived
        End Get
        Set(ByVal value As DateTime)
            mDateReceived = value
        End Set
    End Property
    Property UnPaidBalance() As Decimal
        Get
            Return mUnPaidBalance
        End Get
        Set(ByVal value As Decimal)
            mUnPaidBalance = value
        End Set
    End Property
    Sub New()
        ' Fields are set here rather than by initializers, so a newly built item already has its
        ' mappings loaded and no string member is Nothing.
        Call InitObject()
    End Sub
    Protected Overrides Sub InitObject()
        ' The mappings must be in place before the next line, because FieldValues.Load reads them
        ' from the base class.
        MyBase.FieldMappings = Mapping.CivilMoneyPenaltyListItemMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)
        ' Strings start empty, dates at DateTime.MinValue and numbers at zero, giving one known
        ' state for every new instance.
        mVendorID = ""
        mStampNumber = ""
        mTradeName = ""
        mPhysicalAddress1 = ""
        mPhysicalAddress2 = ""
        mPhysicalCity = ""
        mPhysicalStateCd = ""
        mPhysicalZipCode = ""
        mPenaltyDate = DateTime.MinValue
        mStaffMember = ""
        mDisqDays = 0
        mPenaltyAssessed = 0
        mAmountRescinedCollected = 0
        mDateReceived = DateTime.MinValue
        mUnPaidBalance = 0
    End Sub
    Public Overrides Sub Verify()

    End Sub
End Class

Public Class CivilMoneyPenaltyListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base indexer and Default lets callers write items(i), so they get a
    ''' CivilMoneyPenaltyListItem without casting; storage still lives in the base collection.
    ''' </summary>
    Default Shadows Property Item(ByVal index As Integer) As CivilMoneyPenaltyListItem
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As CivilMoneyPenaltyListItem)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
