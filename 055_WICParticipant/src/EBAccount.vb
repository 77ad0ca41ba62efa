' Holds one account record's values (household, effective, terminated and reinstated dates, two
' sets of AuthRepProxy name parts, benefit period settings, compliance buy data and create/modify
' stamps) in private fields behind plain get/set properties with no checks. InitObject assigns the
' mappings from Mapping.EBAccountMapping.GetMappings() to FieldMappings, loads them into
' FieldValues, and then resets the string and number fields. Verify is empty, so no value is ever
' rejected here. EBAccounts wraps the base collection with an indexer typed to EBAccount.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

' --------------------------------------------------------------------
' EBAccount --
' --------------------------------------------------------------------
Public Class EBAccount
    Inherits BusinessObject

    ''' <summary>
    ''' InitObject sets the text fields to empty and the counts and IDs to 0. It never touches
    ''' the effective, terminated, reinstated, create or modify dates, so on a new object they
    ''' hold Date.MinValue.
    ''' </summary>
    Private mEBAccountId As Integer
    Private mComplianceBuyId As Integer
    ''' <summary>
    ''' Unlike the Integer IDs beside it, HouseholdId is a String, so an unset household shows as ""
    ''' after InitObject rather than 0.
    ''' </summary>
    Private mHouseholdId As String
    Private mEffectiveDate As Date
    Private mTerminatedDate As Date
    Private mReinstatedDate As Date
    ''' <summary>
    ''' The "one" and "two" fields form two independent sets of last name, first name and middle
    ''' initial; nothing requires the second set to be filled only when the first is.
    ''' </summary>
    Private mAuthRepProxyLastNameone As String
    Private mAuthRepProxyFirstNameone As String
    Private mAuthRepProxyMiddleInitialone As String
    Private mAuthRepProxyLastNametwo As String
    Private mAuthRepProxyFirstNametwo As String
    Private mAuthRepProxyMiddleInitialtwo As String
    ''' <summary>
    ''' No range is enforced on the day or on the count of periods; both start at 0 after
    ''' InitObject, and since Verify is empty a value such as 0 or 40 is kept as given.
    ''' </summary>
    Private mBenefitPeriodStartDay As Integer
    Private mBenefitPeriodsToIssue As Integer
    ''' <summary>
    ''' ComplianceBuy and ComplianceBuyId are stored separately and reset separately, and no code
    ''' here keeps the text and the ID in step.
    ''' </summary>
    Private mComplianceBuy As String
    Private mCreateUserId As String
    ''' <summary>
    ''' In Visual Basic, Date and DateTime name the same .NET type, so these stamps compare directly
    ''' with EffectiveDate and the other Date fields.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    ''' <summary>
    ''' This ID is an Integer, while EBTCardAccount.EBAccountId is a Decimal, so linking a card
    ''' to its account needs a conversion.
    ''' </summary>
    Public Property EBAccountId As Integer
        Get
            Return mEBAccountId
        End Get
        Set(value As Integer)
            mEBAccountId = value
        End Set
    End Property

    Public Property ComplianceBuyId As Integer
        Get
            Return mComplianceBuyId
        End Get
        Set(value As Integer)
            mComplianceBuyId = value
        End Set
    End Property

    Public Property HouseholdId As String
        Get
            Return mHouseholdId
        End Get
        Set(value As String)
            mHouseholdId = value
        End Set
    End Property

    ''' <summary>
    ''' The setters accept any date, and no order between the effective, terminated and reinstated
    ''' dates is enforced, so a terminated date earlier than the effective date is stored unchanged.
    ''' </summary>
    Public Property EffectiveDate As Date
        Get
            Return mEffectiveDate
        End Get
        Set(value As Date)
            mEffectiveDate = value
        End Set
    End Property

    Public Property TerminatedDate As Date
        Get
            Return mTerminatedDate
        End Get
        Set(value As Date)
            mTerminatedDate = value
        End Set
    End Property

    Public Property ReinstatedDate As Date
        Get
            Return mReinstatedDate
        End Get
        Set(value As Date)
            mReinstatedDate = value
        End Set
    End Property

    Public Property AuthRepProxyLastNameone As String
        Get
            Return mAuthRepProxyLastNameone
        End Get
        Set(value As String)
            mAuthRepProxyLastNameone = value
        End Set
    End Property

    Public Property AuthRepProxyFirstNameone As String
        Get
            Return mAuthRepProxyFirstNameone
        End Get
        Set(value As String)
            mAuthRepProxyFirstNameone = value
        End Set
    End Property

    Public Property AuthRepProxyMiddleInitialone As String
        Get
            Return mAuthRepProxyMiddleInitialone
        End Get
        Set(value As String)
            mAuthRepProxyMiddleInitialone = value
        End Set
    End Property

    Public Property AuthRepProxyLastNametwo As String
        Get
            Return mAuthRepProxyLastNametwo
        End Get
        Set(value As String)
            mAuthRepProxyLastNametwo = value
        End Set
    End Property

    Public Property AuthRepProxyFirstNametwo As String
        Get
            Return mAuthRepProxyFirstNametwo
        End Get
        Set(value As String)
            mAuthRepProxyFirstNametwo = value
        End Set
    End Property

    Public Property AuthRepProxyMiddleInitialtwo As String
        Get
            Return mAuthRepProxyMiddleInitialtwo
        End Get
        Set(value As String)
            mAuthRepProxyMiddleInitialtwo = value
        End Set
    End Property

    Public Property BenefitPeriodStartDay As Integer
        Get
            Return mBenefitPeriodStartDay
        End Get
        Set(value As Integer)
            mBenefitPeriodStartDay = value
        End Set
    End Property

    Public Property BenefitPeriodsToIssue As Integer
        Get
            Return mBenefitPeriodsToIssue
        End Get
        Set(value As Integer)
            mBenefitPeriodsToIssue = value
        End Set
    End Property

    Public Property ComplianceBuy As String
        Get
            Return mComplianceBuy
        End Get
        Set(value As String)
            mComplianceBuy = value
        End Set
    End Property

    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate As DateTime
        Get
            Return mCreateDate
        End Get
        Set(value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate As DateTime
        Get
            Return mModifyDate
        End Get
        Set(value As DateTime)
            mModifyDate = value
        End Set
    End Property

    ''' <summary>
    ''' This constructor calls nothing itself, unlike DuplicateParticipant, whose constructor
    ''' calls InitObject.
    ''' </summary>
    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The field mappings are loaded into FieldValues first, and the backing fields are
        ' reset after them.
        FieldMappings = Mapping.EBAccountMapping.GetMappings()
        ' FieldMappings must be assigned on the line above before this Load call, because Load
        ' reads the mappings just set; swapping the two lines would load whatever mappings the
        ' object held before.
        FieldValues.Load(FieldMappings)
        ' The resets write to the backing fields directly, not through the properties, and the
        ' date fields are left out.
        mEBAccountId = 0
        mComplianceBuyId = 0
        mHouseholdId = ""
        mAuthRepProxyLastNameone = ""
        mAuthRepProxyFirstNameone = ""
        mAuthRepProxyMiddleInitialone = ""
        mAuthRepProxyLastNametwo = ""
        mAuthRepProxyFirstNametwo = ""
        mAuthRepProxyMiddleInitialtwo = ""
        mBenefitPeriodStartDay = 0
        mBenefitPeriodsToIssue = 0
        mComplianceBuy = ""
        mCreateUserId = ""
        mModifyUserId = ""
    End Sub

    ''' <summary>
    ''' Verify makes no checks, so any combination of field values passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class

' --------------------------------------------------------------------
' EBAccounts --
' --------------------------------------------------------------------
Public Class EBAccounts
    Inherits BusinessObjectCollection

    ' Provide a handy subscript property
    Default Public Shadows Property Item(ByVal index As Integer) As EBAccount
        Get
            ' The cast throws InvalidCastException if an item of another type was stored.
            Return CType(MyBase.Item(index), EBAccount)
        End Get
        Set(ByVal value As EBAccount)
            ' Because this indexer is declared Shadows, code holding the collection as a
            ' BusinessObjectCollection reaches the base Item instead, which has neither this typed
            ' setter nor the cast in the getter.
            MyBase.Item(index) = value
        End Set
    End Property
End Class
