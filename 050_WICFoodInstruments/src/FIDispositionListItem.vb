' Carries one food instrument row for disposition lists as private fields behind read/write
' properties; nothing is computed or checked, since every setter stores its value as given and
' Verify is empty. The constructor calls InitObject, which assigns the inherited fieldMappings
' from FIDispositionListItemMapping, passes them to FieldValues.Load, and then resets each field
' to an empty string, DateTime.MinValue, zero or False. Three properties with upper-case names,
' CREATEUSERID, PRINTEDFDTU and STAFFIDVOIDSTOLEN, read and write fields whose names differ from
' theirs, so searching by field name does not find the property. Some values sit in types unlike
' their neighbours, such as ParticipationDate and PercentOver in strings and LastPAN in an
' Integer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports WIC.FoodInstruments.Mapping


''' <summary>
''' One food instrument row for disposition lists. It holds the status, the issue, use, paid,
''' void, lost and stolen dates, the participant and household, the vendor and price figures,
''' and the EBT account.
''' </summary>
Public Class FIDispositionListItem
    Inherits BusinessObject


#Region " class variables... exposed as public properties "
    ''' <summary>
    ''' CheckNumber is text, so an instrument number keeps any leading zeros and is compared as a
    ''' string, not numerically.
    ''' </summary>
    Private mCheckNumber As String
    Private mFoodInstrumentType As String
    Private mServiceSiteId As String
    Private mAgencyId As String
    ''' <summary>
    ''' The status is held twice, as the code in mCheckStatus and the text in
    ''' mCheckStatusDescription, and no code here keeps the two in step; setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Private mCheckStatus As Integer
    Private mIssuedDate As DateTime
    Private mCheckStatusDescription As String
    ''' <summary>
    ''' ParticipationDate is kept as text, not as a DateTime like the other dates.
    ''' </summary>
    Private mParticipationDate As String
    Private mExpirationDate As DateTime
    Private mFirstUseDate As DateTime
    Private mLastUseDate As DateTime
    Private mPaidDate As DateTime
    ''' <summary>
    ''' A Decimal keeps cents exactly, so an amount of 12.30 stays 12.30 rather than becoming a
    ''' binary approximation.
    ''' </summary>
    Private mPaidAmount As Decimal
    Private mVoidDate As DateTime
    Private mVoidReasonCode As String
    ''' <summary>
    ''' The stolen and lost dates are separate fields, each MinValue until set, so a row can carry
    ''' either, both or neither.
    ''' </summary>
    Private mReportedStolenDate As DateTime
    Private mReportedLostDate As DateTime
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mFirstName As String
    Private mLastName As String
    Private mMiddleInitial As String
    Private mWicStatus As String
    ''' <summary>
    ''' Priority is text, so in ordinal string order a value of "10" sorts before "2".
    ''' </summary>
    Private mPriority As String
    Private mVendorId As String
    Private mStampNumber As String
    ''' <summary>
    ''' PeerGroup is a Decimal, so a caller comparing it with text must convert, and its zero
    ''' default can't be told apart from a group numbered 0.
    ''' </summary>
    Private mPeerGroup As Decimal
    Private mVendorName As String
    Private mAvgPrice As Decimal
    ''' <summary>
    ''' PercentOver is kept as text, while the prices beside it are Decimal.
    ''' </summary>
    Private mPercentOver As String
    Private mMaxPrice As Decimal
    ''' <summary>
    ''' IsRejected starts False, so a row that never had this value mapped in reads the same as one
    ''' explicitly not rejected.
    ''' </summary>
    Private mIsRejected As Boolean
    ''' <summary>
    ''' Mailed is a string rather than a Boolean, so any flag value in it is compared as text.
    ''' </summary>
    Private mMailed As String
    Private mEBTAccount As String
    ''' <summary>
    ''' LastPAN is an Integer, so a value with leading zeros loses them.
    ''' </summary>
    Private mLastPAN As Integer
    ''' <summary>
    ''' mStaffID is reachable only through the CREATEUSERID property; no property named StaffID
    ''' exists in this class.
    ''' </summary>
    Private mStaffID As String
    Private mPrintedFDU As DateTime
    Private mVoidStolenStaffID As String

#End Region

#Region " public properties "

    ''' <summary>
    ''' EBTAccount is text and keeps every character, unlike LastPAN beside it.
    ''' </summary>
    Public Property EBTAccount() As String
        Get
            Return mEBTAccount
        End Get
        Set(ByVal value As String)
            mEBTAccount = value
        End Set
    End Property

    ''' <summary>
    ''' The largest value an Integer holds is 2,147,483,647, so a ten-digit number such as
    ''' 3000000000 overflows on conversion to Integer before this setter ever runs.
    ''' </summary>
    Public Property LastPAN() As Integer
        Get
            Return mLastPAN
        End Get
        Set(ByVal value As Integer)
            mLastPAN = value
        End Set
    End Property

    Public Property CheckStatusDescription() As String
        Get
            Return mCheckStatusDescription
        End Get
        Set(ByVal Value As String)
            mCheckStatusDescription = Value
        End Set
    End Property

    Public Property CheckNumber() As String
        Get
            Return mCheckNumber
        End Get
        Set(ByVal Value As String)
            mCheckNumber = Value
        End Set
    End Property

    Public Property FoodInstrumentType() As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentType = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    ''' <summary>
    ''' CheckStatus is an Integer code; its default of 0 is also what a real status of 0 would read
    ''' as.
    ''' </summary>
    Public Property CheckStatus() As Integer
        Get
            Return mCheckStatus
        End Get
        Set(ByVal Value As Integer)
            mCheckStatus = Value
        End Set
    End Property

    Public Property IssuedDate() As DateTime
        Get
            Return mIssuedDate
        End Get
        Set(ByVal Value As DateTime)
            mIssuedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' A caller needing a date must parse this string, and the empty default will not parse as one.
    ''' </summary>
    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As String)
            mParticipationDate = Value
        End Set
    End Property

    Public Property ExpirationDate() As DateTime
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As DateTime)
            mExpirationDate = Value
        End Set
    End Property

    Public Property FirstUseDate() As DateTime
        Get
            Return mFirstUseDate
        End Get
        Set(ByVal Value As DateTime)
            mFirstUseDate = Value
        End Set
    End Property

    Public Property LastUseDate() As DateTime
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As DateTime)
            mLastUseDate = Value
        End Set
    End Property

    Public Property PaidDate() As DateTime
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As DateTime)
            mPaidDate = Value
        End Set
    End Property

    ''' <summary>
    ''' PaidAmount and PaidDate are set independently; to tell an unpaid row from one paid zero, a
    ''' caller has to look at PaidDate, which stays MinValue until set.
    ''' </summary>
    Public Property PaidAmount() As Decimal
        Get
            Return mPaidAmount
        End Get
        Set(ByVal Value As Decimal)
            mPaidAmount = Value
        End Set
    End Property

    Public Property VoidDate() As DateTime
        Get
            Return mVoidDate
        End Get
        Set(ByVal Value As DateTime)
            mVoidDate = Value
        End Set
    End Property

    Public Property VoidReasonCode() As String
        Get
            Return mVoidReasonCode
        End Get
        Set(ByVal Value As String)
            mVoidReasonCode = Value
        End Set
    End Property

    Public Property ReportedStolenDate() As DateTime
        Get
            Return mReportedStolenDate
        End Get
        Set(ByVal Value As DateTime)
            mReportedStolenDate = Value
        End Set
    End Property

    Public Property ReportedLostDate() As DateTime
        Get
            Return mReportedLostDate
        End Get
        Set(ByVal Value As DateTime)
            mReportedLostDate = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property

    Public Property PeerGroup() As Decimal
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As Decimal)
            mPeerGroup = Value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Public Property AvgPrice() As Decimal
        Get
            Return mAvgPrice
        End Get
        Set(ByVal Value As Decimal)
            mAvgPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Comparing PercentOver with AvgPrice or MaxPrice needs a parse first, and Decimal.Parse on
    ''' the empty default throws a FormatException.
    ''' </summary>
    Public Property PercentOver() As String
        Get
            Return mPercentOver
        End Get
        Set(ByVal Value As String)
            mPercentOver = Value
        End Set
    End Property

    Public Property MaxPrice() As Decimal
        Get
            Return mMaxPrice
        End Get
        Set(ByVal Value As Decimal)
            mMaxPrice = Value
        End Set
    End Property

    Public Property IsRejected() As Boolean
        Get
            Return mIsRejected
        End Get
        Set(ByVal Value As Boolean)
            mIsRejected = Value
        End Set
    End Property

    Public Property Mailed() As String
        Get
            Return mMailed
        End Get
        Set(ByVal Value As String)
            mMailed = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' CREATEUSERID reads and writes mStaffID. There is no separate create-user field.
    ''' </summary>
    Public Property CREATEUSERID() As String
        Get
            Return mStaffID
        End Get
        Set(ByVal value As String)
            mStaffID = value
        End Set
    End Property

    ''' <summary>
    ''' PRINTEDFDTU is backed by mPrintedFDU.
    ''' </summary>
    Public Property PRINTEDFDTU() As DateTime
        Get
            ' PRINTEDFDTU and its field mPrintedFDU differ by one letter, so a search for either
            ' name alone misses the other.
            Return mPrintedFDU
        End Get
        Set(ByVal value As DateTime)
            mPrintedFDU = value
        End Set
    End Property

    ''' <summary>
    ''' STAFFIDVOIDSTOLEN is backed by mVoidStolenStaffID, the staff id recorded for a void or a
    ''' stolen report.
    ''' </summary>
    Public Property STAFFIDVOIDSTOLEN() As String
        Get
            Return mVoidStolenStaffID
        End Get
        Set(ByVal value As String)
            mVoidStolenStaffID = value
        End Set
    End Property

#End Region

#Region " public methods "
    ''' <summary>
    ''' Calling InitObject here gives each new row its mappings and defaults before any property is
    ''' touched.
    ''' </summary>
    Public Sub New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' Field mappings are loaded before the defaults are set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' fieldMappings must be set before FieldValues.Load, which receives it on the next line.
        fieldMappings = FIDispositionListItemMapping.GetMappings
        FieldValues.Load(fieldMappings)

        ' The defaults are written after the mapping load, so these assignments are the last
        ' writes to the private fields within InitObject.
        mCheckNumber = ""
        mFoodInstrumentType = ""
        mServiceSiteId = ""
        ' Nothing gives 0 for CheckStatus and the Decimal fields, so "no status" and "no
        ' amount" both read as zero.
        mCheckStatus = Nothing
        ' Every date starts at MinValue and every string starts empty until data is mapped in.
        mIssuedDate = DateTime.MinValue
        mParticipationDate = ""
        mExpirationDate = DateTime.MinValue
        mFirstUseDate = DateTime.MinValue
        mLastUseDate = DateTime.MinValue
        mPaidDate = DateTime.MinValue
        mPaidAmount = Nothing
        mVoidDate = DateTime.MinValue
        mVoidReasonCode = ""
        mReportedStolenDate = DateTime.MinValue
        mReportedLostDate = DateTime.MinValue
        mStateWicId = ""
        mHouseholdId = ""
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mWicStatus = ""
        mPriority = ""
        mVendorId = ""
        mStampNumber = ""
        mPeerGroup = Nothing
        mVendorName = ""
        mAvgPrice = Nothing
        mPercentOver = ""
        mMaxPrice = Nothing
        mIsRejected = False
        mMailed = ""
        mEBTAccount = ""
        mLastPAN = 0
        mStaffID = ""
        ' The three fields behind the upper-case properties are reset here too, so CREATEUSERID
        ' and STAFFIDVOIDSTOLEN start empty and PRINTEDFDTU starts at MinValue.
        mPrintedFDU = DateTime.MinValue
        mVoidStolenStaffID = ""
    End Sub
#End Region

#Region " business rules and validations "
    ''' <summary>
    ''' No rules are checked here, so every combination of values passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
