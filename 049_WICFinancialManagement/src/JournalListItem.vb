Option Strict On
Option Explicit On


Imports System
Imports DRALENIA.BPDS

''' <summary>
''' One journal line as shown in a list. It holds names beside their codes: FundName with
''' FundId, FinancialAccountName with FinancialAccountCode, NaturalAccountName with
''' NaturalAccountCode, and AgencyName with AgencyId. Its database fields come from
''' JournalListItemMapping.
''' </summary>
Public Class JournalListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "  *** Public and private member variable definition"

    Private mAccountingYear As Integer
    Private mAccountingPeriod As Integer
    Private mJournalStatusCode As String
    Private mPostedDate As Date
    Private mValueTypeCode As String
    Private mJournalTypeCode As String
    Private mJournalId As Integer
    Private mJournalSeq As Integer
    Private mTransactionDate As Date
    Private mTransactionDescription As String
    ''' <summary>
    ''' Decimal keeps amounts exact in base ten, so sums of cents do not pick up binary rounding
    ''' error.
    ''' </summary>
    Private mTransactionAmount As Decimal
    ''' <summary>
    ''' The debit or credit side is held in this code, apart from mTransactionAmount.
    ''' </summary>
    Private mDebitCreditCode As String
    Private mIsPostPeriod As Boolean
    Private mFundName As String
    Private mFinancialAccountName As String
    Private mNaturalAccountName As String
    Private mAgencyName As String
    Private mCreateUserId As String
    Private mFundId As Integer
    ''' <summary>
    ''' Integer, matching the Int32 FINACCTCD and NATURALACCTCD columns that are key parts in
    ''' FinancialAccountSummaryMapping.
    ''' </summary>
    Private mFinancialAccountCode As Integer
    Private mNaturalAccountCode As Integer
    ''' <summary>
    ''' A string, unlike mFundId and the two account codes, which are integers.
    ''' </summary>
    Private mAgencyId As String

#End Region

    ' *** Default constructor
    Public Sub New()
        ' Every new item runs InitObject, so it starts with its field mappings loaded and
        ' every member reset to its default.
        InitObject()
    End Sub

    'initialize business object
    Protected Overrides Sub InitObject()

        ' if your object will be accessing the database then you
        ' will need to initialize the FieldMappings collection
        FieldMappings = Mapping.JournalListItemMapping.GetMappings()
        ' This must come after the FieldMappings assignment above, because FieldValues is
        ' loaded from that collection. Swapping the two lines would load values before the
        ' mappings are set.
        FieldValues.Load(FieldMappings)

        ' Numbers start at zero and text at String.Empty rather than Nothing, so a fresh
        ' item's strings can be read without null checks.
        mAccountingYear = 0
        mAccountingPeriod = 0
        mJournalStatusCode = String.Empty
        ' Date is a value type and cannot be Nothing, so DateTime.MinValue marks a posted date
        ' that has not been set. Test against it.
        mPostedDate = DateTime.MinValue
        mValueTypeCode = String.Empty
        mJournalTypeCode = String.Empty
        mJournalId = 0
        mJournalSeq = 0
        ' This uses the same unset marker as mPostedDate.
        mTransactionDate = DateTime.MinValue
        mTransactionDescription = String.Empty
        mTransactionAmount = 0
        mDebitCreditCode = String.Empty
        ' IsPostPeriod reads False until a caller sets it.
        mIsPostPeriod = False
        mFundName = String.Empty
        mFinancialAccountName = String.Empty
        mNaturalAccountName = String.Empty
        mAgencyName = String.Empty
        mCreateUserId = String.Empty
        mFundId = 0
        mFinancialAccountCode = 0
        mNaturalAccountCode = 0
        mAgencyId = String.Empty

    End Sub

    ' This method is called before the business object is saved. It
    ' ensures that data being persisted to the database complies
    ' with the database schema.
    Public Overrides Sub Verify()

        ' when using the standard ExecuteNonQuery method of the
        ' BusinessObject these methods are not required.

    End Sub

#Region "  *** Public Properties"

    ' Return or set the mAccountingYear
    Public Property AccountingYear() As Integer
        Get
            Return mAccountingYear
        End Get
        Set(value As Integer)
            mAccountingYear = value
        End Set
    End Property

    ' Return or set the mAccountingPeriod
    Public Property AccountingPeriod() As Integer
        Get
            Return mAccountingPeriod
        End Get
        Set(value As Integer)
            mAccountingPeriod = value
        End Set
    End Property

    ' Return or set the mJournalStatusCode
    Public Property JournalStatusCode() As String
        Get
            Return mJournalStatusCode
        End Get
        Set(value As String)
            ' Setters store the value as given with no checks. Passing Nothing to a string
            ' property replaces the String.Empty default with a null.
            mJournalStatusCode = value
        End Set
    End Property

    ' Return or set the mPostedDate
    Public Property PostedDate() As Date
        Get
            Return mPostedDate
        End Get
        Set(value As Date)
            ' There is no range check, so a date outside every accounting period is stored
            ' unchanged.
            mPostedDate = value
        End Set
    End Property

    ' Return or set the mValueTypeCode
    Public Property ValueTypeCode() As String
        Get
            Return mValueTypeCode
        End Get
        Set(value As String)
            mValueTypeCode = value
        End Set
    End Property

    ' Return or set the mJournalTypeCode
    Public Property JournalTypeCode() As String
        Get
            Return mJournalTypeCode
        End Get
        Set(value As String)
            mJournalTypeCode = value
        End Set
    End Property

    ' Return or set the mJournalId
    Public Property JournalId() As Integer
        Get
            Return mJournalId
        End Get
        Set(value As Integer)
            mJournalId = value
        End Set
    End Property

    ' Return or set the mJournalSeq
    Public Property JournalSeq() As Integer
        Get
            Return mJournalSeq
        End Get
        Set(value As Integer)
            mJournalSeq = value
        End Set
    End Property

    ' Return or set the mTransactionDate
    Public Property TransactionDate() As Date
        Get
            Return mTransactionDate
        End Get
        Set(value As Date)
            mTransactionDate = value
        End Set
    End Property

    ' Return or set the mTransactionDescription
    Public Property TransactionDescription() As String
        Get
            Return mTransactionDescription
        End Get
        Set(value As String)
            mTransactionDescription = value
        End Set
    End Property

    ' Return or set the mTransactionAmount
    Public Property TransactionAmount() As Decimal
        Get
            Return mTransactionAmount
        End Get
        Set(value As Decimal)
            ' A negative or zero amount is stored as given, and nothing here ties it to
            ' mDebitCreditCode.
            mTransactionAmount = value
        End Set
    End Property

    ' Return or set the mDebitCreditCode
    Public Property DebitCreditCode() As String
        Get
            Return mDebitCreditCode
        End Get
        Set(value As String)
            mDebitCreditCode = value
        End Set
    End Property

    ' Return or set the mIsPostPeriod
    Public Property IsPostPeriod() As Boolean
        Get
            Return mIsPostPeriod
        End Get
        Set(value As Boolean)
            mIsPostPeriod = value
        End Set
    End Property

    ' Return or set the mFundName
    Public Property FundName() As String
        Get
            Return mFundName
        End Get
        Set(value As String)
            mFundName = value
        End Set
    End Property

    ' Return or set the mFinancialAccountName
    Public Property FinancialAccountName() As String
        Get
            Return mFinancialAccountName
        End Get
        Set(value As String)
            mFinancialAccountName = value
        End Set
    End Property

    ' Return or set the mNaturalAccountName
    Public Property NaturalAccountName() As String
        Get
            Return mNaturalAccountName
        End Get
        Set(value As String)
            mNaturalAccountName = value
        End Set
    End Property

    ' Return or set the mAgencyName
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(value As String)
            mAgencyName = value
        End Set
    End Property

    ' Return the user who created the object instance.
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(value As String)
            ' This is settable like the other properties, so it holds whatever the caller
            ' assigns.
            mCreateUserId = value
        End Set
    End Property

    ' Return or set the mFundId
    Public Property FundId() As Integer
        Get
            Return mFundId
        End Get
        Set(value As Integer)
            mFundId = value
        End Set
    End Property

    ' Return or set the mFinancialAccountCode
    Public Property FinancialAccountCode() As Integer
        Get
            Return mFinancialAccountCode
        End Get
        Set(value As Integer)
            mFinancialAccountCode = value
        End Set
    End Property

    ' Return or set the mNaturalAccountCode
    Public Property NaturalAccountCode() As Integer
        Get
            Return mNaturalAccountCode
        End Get
        Set(value As Integer)
            mNaturalAccountCode = value
        End Set
    End Property

    ' Return or set the mAgencyId
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(Value As String)
            mAgencyId = Value
        End Set
    End Property
#End Region

End Class
