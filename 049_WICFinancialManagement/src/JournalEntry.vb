' Represents a single journal line that ties a journal id and sequence number to a fund, a
' financial and a natural account code, a dated amount with a debit/credit code and description,
' and audit stamps. The constructor calls InitObject, which loads the journal entry mappings and
' puts every field in its unset state; the properties then pass values straight to and from those
' fields. Verify checks the required fields in a fixed order and adds one error rule for each
' field still at its unset value, naming the property in the rule's last argument. An exception
' stops the remaining checks and is recorded as one rule with no property name.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Rule
Imports System.Text
Imports WIC.Common

''' <summary>
''' One line of a journal, identified by JournalId together with JournalEntrySequence.
''' </summary>
Public Class JournalEntry
    Inherits BusinessObject

#Region "Private Data Member"
    Private mJournalId As Integer
    ''' <summary>
    ''' Verify requires the sequence to be at least 1, so the first line of a journal cannot use 0.
    ''' </summary>
    Private mJournalEntrySequence As Integer
    ''' <summary>
    ''' Verify reports a missing value here with the label "Fund Code", even though the field holds
    ''' a numeric id.
    ''' </summary>
    Private mFundId As Integer
    ''' <summary>
    ''' Both account codes are Integers, and Verify rejects 0 or any negative value for each of
    ''' them.
    ''' </summary>
    Private mFinancialAccountCode As Integer
    Private mNaturalAccountCode As Integer
    Private mAgencyId As String
    Private mTransactionDate As Date
    ''' <summary>
    ''' Decimal holds base-ten amounts such as 10.05 exactly, so sums of entries do not pick up the
    ''' rounding error a Double would.
    ''' </summary>
    Private mTransactionAmount As Decimal
    ''' <summary>
    ''' Verify accepts any non-empty string here; no particular debit or credit values are checked.
    ''' </summary>
    Private mDebitCreditCode As String
    Private mTransactionDescription As String
    Private mTransactionReference As String
    ''' <summary>
    ''' Starts False from InitObject and is not checked by Verify.
    ''' </summary>
    Private mIsPostPaid As Boolean
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region "Public Property"
    Public Property JournalId As Integer
        Get
            Return mJournalId
        End Get
        Set(Value As Integer)
            mJournalId = Value
        End Set
    End Property

    Public Property JournalEntrySequence As Integer
        Get
            Return mJournalEntrySequence
        End Get
        Set(Value As Integer)
            mJournalEntrySequence = Value
        End Set
    End Property

    Public Property FundId As Integer
        Get
            Return mFundId
        End Get
        Set(Value As Integer)
            mFundId = value
        End Set
    End Property

    Public Property FinancialAccountCode As Integer
        Get
            Return mFinancialAccountCode
        End Get
        Set(Value As Integer)
            mFinancialAccountCode = Value
        End Set
    End Property

    Public Property NaturalAccountCode As Integer
        Get
            Return mNaturalAccountCode
        End Get
        Set(Value As Integer)
            mNaturalAccountCode = Value
        End Set
    End Property

    Public Property AgencyId As String
        Get
            Return mAgencyId
        End Get
        Set(Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property TransactionDate As Date
        Get
            Return mTransactionDate
        End Get
        Set(Value As Date)
            mTransactionDate = Value
        End Set
    End Property

    Public Property TransactionAmount As Decimal
        Get
            Return mTransactionAmount
        End Get
        Set(Value As Decimal)
            mTransactionAmount = Value
        End Set
    End Property

    Public Property DebitCreditCode As String
        Get
            Return mDebitCreditCode
        End Get
        Set(Value As String)
            mDebitCreditCode = Value
        End Set
    End Property

    Public Property TransactionDescription As String
        Get
            Return mTransactionDescription
        End Get
        Set(Value As String)
            mTransactionDescription = Value
        End Set
    End Property

    Public Property TransactionReference As String
        Get
            Return mTransactionReference
        End Get
        Set(Value As String)
            mTransactionReference = Value
        End Set
    End Property

    Public Property IsPostPaid As Boolean
        Get
            Return mIsPostPaid
        End Get
        Set(Value As Boolean)
            mIsPostPaid = value
        End Set
    End Property

    Public Property CreateUser As String
        Get
            Return mCreateUser
        End Get
        Set(Value As String)
            mCreateUser = value
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUser As String
        Get
            Return mModifyUser
        End Get
        Set(Value As String)
            mModifyUser = Value
        End Set
    End Property

    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(Value As Date)
            mModifyDate = value
        End Set
    End Property
#End Region

#Region "Constructor"

    Public Sub New()

        ' InitObject relies on FieldMappings and FieldValues from the base class, so it is called
        ' only after MyBase.New.
        MyBase.New()
        InitObject()

    End Sub

#End Region

#Region "BusinessObject Overrides Methods"

    ''' <summary>
    ''' Mappings are assigned before FieldValues.Load uses them. Strings start as "", numbers as
    ''' 0 and dates as Date.MinValue, and Verify treats these values as not set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.FinancialManagement.Mapping.JournalEntryMapping.GetMappings()
        ' FieldValues.Load takes the mappings assigned on the line above, so swapping these two
        ' lines would load from mappings that have not been set yet.
        FieldValues.Load(FieldMappings)

        mJournalId = 0
        mJournalEntrySequence = 0
        mFundId = 0
        mFinancialAccountCode = 0
        mNaturalAccountCode = 0
        mAgencyId = ""
        mTransactionDate = Date.MinValue
        mTransactionAmount = 0
        mDebitCreditCode = ""
        mTransactionDescription = ""
        mTransactionReference = ""
        mIsPostPaid = False
        mCreateUser = ""
        mCreateDate = Date.MinValue
        mModifyUser = ""
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' BrokenRules is cleared first, and each failing field adds its own rule. Ids and the date
    ''' use message 10032; amount, debit/credit code and description use 10122. AgencyId,
    ''' TransactionReference and IsPostPaid are not checked.
    ''' </summary>
    Public Overrides Sub Verify()
        Me.BrokenRules.Clear()

        ' A new ResourceManager is created on each call and looked up by message number; the D
        ' suffix on 10032D and 10122D makes those numbers Decimal literals.
        Dim resourceMessageText As New ResourceManager
        Try

            ' JournalId must be positive, so an entry verifies only after its journal has an
            ' id.
            If Me.JournalId <= 0 Then
                ' Replace swaps any {Control Label} token in the looked-up text for a readable
                ' label, while the last argument carries the property name. For example, an entry
                ' whose JournalId is still 0 gets a rule whose text names "Journal Id" and whose
                ' property is JournalId.
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Journal Id"), "", "JournalId")
            End If

            If Me.JournalEntrySequence <= 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Journal Entry Sequence"), "", "JournalEntrySequence")
            End If

            If Me.FundId <= 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Fund Code"), "", "FundId")
            End If

            ' Each check is a separate If, so failures add up. A freshly constructed entry fails
            ' all nine checks (the five ids and codes, the date, the amount, DebitCreditCode and
            ' TransactionDescription) and gets nine rules.
            If Me.FinancialAccountCode <= 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Financial Account Code"), "", "FinancialAccountCode")
            End If
            If Me.NaturalAccountCode <= 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Natural Account Code"), "", "NaturalAccountCode")
            End If

            ' Date.MinValue is the unset value left by InitObject, so any other date passes.
            If Me.TransactionDate = Date.MinValue Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Transaction Date"), "", "TransactionDate")
            End If

            ' Only exactly zero fails; negative amounts pass.
            If Me.TransactionAmount = 0 Then
                ' Decimal equality ignores scale, so an amount stored as 0.00 equals 0 and is
                ' rejected here as well.
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Transaction Amount"), "", "TransactionAmount")
            End If
            ' Only the exact empty string fails. A value of Nothing throws on Equals, which
            ' the Catch records as one rule, and the remaining checks are skipped.
            If Me.DebitCreditCode.Equals(String.Empty) = True Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Debit Credit Code"), "", "DebitCreditCode")
            End If
            ' A description made only of spaces is not equal to String.Empty, so it passes this
            ' check.
            If Me.TransactionDescription.Equals(String.Empty) = True Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Transaction Description"), "", "TransactionDescription")
            End If


        Catch ex As Exception
            ' Rules added before the exception stay in BrokenRules, and this rule follows them
            ' with an empty property name.
            Me.BrokenRules.Add(LevelTypeEnum.Err, ex.Message, "", "")
        Finally
            ' The local reference is dropped here whether Verify finishes normally or through the
            ' Catch.
            resourceMessageText = Nothing
        End Try
    End Sub

#End Region

End Class
