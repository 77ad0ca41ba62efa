' Defines a summary amount keyed by fund, financial account, natural account, accounting year,
' accounting period and value type, plus audit stamps, together with a typed collection of such
' summaries. Constructing a summary binds its field mappings and loads its field values, then sets
' every private field to a zero, empty or Date.MinValue default. Verify walks the fields in order
' and adds an error rule to BrokenRules for each field still at an unusable value. A freshly built
' summary therefore reports all seven checked fields until they are filled in.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Rule
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping


''' <summary>
''' Collection wrapper that adds only a typed default indexer over the base
''' BusinessObjectCollection.
''' </summary>
Public Class FinancialAccountSummaries
    Inherits DRALENIA.BPDS.BusinessObjectCollection


#Region " Public Methods "
    Public Default ReadOnly Property Item(ByVal index As Integer) As FinancialAccountSummary
        Get
            ' Casts the base element at index to FinancialAccountSummary; an element of another
            ' type makes CType throw InvalidCastException, and no range check is done here.
            Return CType(MyBase.Item(index), FinancialAccountSummary)
        End Get
    End Property
#End Region

End Class

Public Class FinancialAccountSummary
    Inherits DRALENIA.BPDS.BusinessObject


#Region " Member Variables "
    Private mFundId As Integer
    Private mFinancialAccountCode As Integer
    Private mNaturalAccountCode As Integer
    Private mAccountingYearCode As Integer
    Private mAccountingPeriod As Integer
    Private mValueTypeCode As String
    Private mSummaryAmount As Decimal
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region " Public Properties "

    Public Property FundId() As Integer

        Get
            Return mFundId
        End Get
        Set(ByVal Value As Integer)
            mFundId = Value
        End Set
    End Property
    Public Property FinancialAccountCode() As Integer
        Get
            Return mFinancialAccountCode
        End Get
        Set(ByVal Value As Integer)
            mFinancialAccountCode = Value
        End Set
    End Property

    Public Property NaturalAccountCode() As Integer
        Get
            Return mNaturalAccountCode
        End Get
        Set(ByVal Value As Integer)
            mNaturalAccountCode = Value
        End Set
    End Property

    Public Property AccountingYearCode() As Integer
        Get
            Return mAccountingYearCode
        End Get
        Set(ByVal Value As Integer)
            mAccountingYearCode = Value
        End Set
    End Property
    Public Property AccountingPeriod() As Integer
        Get
            Return mAccountingPeriod
        End Get
        Set(ByVal Value As Integer)
            mAccountingPeriod = Value
        End Set
    End Property

    Public Property ValueTypeCode() As String
        Get
            Return mValueTypeCode
        End Get
        Set(ByVal Value As String)
            mValueTypeCode = Value
        End Set
    End Property
    Public Property SummaryAmount() As Decimal
        Get
            Return mSummaryAmount
        End Get
        Set(ByVal Value As Decimal)
            mSummaryAmount = Value
        End Set
    End Property
    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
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
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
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
#Region " Public Methods "
    Public Sub New()
        InitObject()
    End Sub
    Protected Overrides Sub InitObject()
        ' The mappings come from FinancialAccountSummaryMapping and must be in place before
        ' FieldValues.Load is handed them.
        FieldMappings = FinancialAccountSummaryMapping.GetMappings
        FieldValues.Load(FieldMappings)


        ' Each of these defaults fails a Verify check. For example, FundId 0 fails FundId <= 0 and
        ' an empty ValueTypeCode fails the empty-string test, so nothing passes until every key
        ' field and a non-zero amount are set.
        mFundId = 0
        mFinancialAccountCode = 0
        mNaturalAccountCode = 0
        mAccountingYearCode = 0
        mAccountingPeriod = 0
        mValueTypeCode = ""
        mSummaryAmount = 0
        mCreateUser = ""
        mCreateDate = Date.MinValue
        mModifyUser = ""
        mModifyDate = Date.MinValue
    End Sub
    Public Overrides Sub Verify()
        ' Clearing first keeps only the current call's rules; otherwise each call would add
        ' another copy of every failure.
        BrokenRules.Clear()

        Dim mResourceManager As New ResourceManager

        Try
            ' Checks run independently, so a summary with FundId 0 and AccountingPeriod 0 gets two
            ' separate error rules, each naming its own property.
            If Me.FundId <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Fund Code"), "", "FundId")
            End If
            If Me.FinancialAccountCode <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Financial Account Code"), "", "FinancialAccountCode")
            End If
            If Me.NaturalAccountCode <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Natural Account Code"), "", "NaturalAccountCode")
            End If
            ' Year, period and value type use message key 10122D while the other checks use
            ' 10032D; both get the same {Control Label} substitution.
            If Me.AccountingYearCode <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Accounting Year"), "", "AccountingYearCode")
            End If
            If Me.AccountingPeriod <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Accounting Period"), "", "AccountingPeriod")
            End If
            ' Only an exact empty string is caught here, so a single space passes. A value of
            ' Nothing makes Equals throw, and the catch below then records that exception's
            ' message as one untargeted error, skipping the SummaryAmount check.
            If Me.ValueTypeCode.Equals(String.Empty) Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Value Type Code"), "", "ValueTypeCode")
            End If
            ' Only exactly zero is rejected; negative amounts such as -25.00 pass, as do positive
            ' ones.
            If Me.SummaryAmount = 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Summary Amount"), "", "SummaryAmount")
            End If
        Catch exp As Exception
            ' Any exception raised while checking is stored as one error with no property name, so
            ' Verify returns normally and earlier rules from this call are kept.
            BrokenRules.Add(LevelTypeEnum.Error, exp.Message, "", "")
        Finally
            mResourceManager = Nothing
        End Try
    End Sub
#End Region
End Class
