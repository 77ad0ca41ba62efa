' Journal header business object: accounting year and period, type, status, description, value
' type, accrual code, posting date, the user id and audit fields. Construction runs InitObject,
' which loads the field mappings into FieldValues and resets every field, so the strings start as
' "" and the dates as Date.MinValue. Verify then checks the required header values and records
' each failure in BrokenRules for the caller to read. The Verify string checks rely on this reset:
' a string set back to Nothing makes Verify stop early.
#Region "Journal New Entity"

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Rule
Imports System.Text
Imports WIC.Common


Public Class Journal
    Inherits BusinessObject

#Region "Private Data Member"
    Private mJournalId As Integer
    Private mAccountingYear As Integer
    Private mAccountingPeriod As Integer
    Private mJournalTypeCode As String
    Private mUserId As String
    Private mJournalPostingDate As Date
    Private mJournalStatusCode As String
    Private mJournalDescription As String
    Private mValueTypeCode As String
    Private mAccrualCode As String
    Private mModifyDate As Date
    Private mModifyUser As String
    Private mCreateDate As Date
    Private mCreateUser As String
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

    Public Property AccountingYear As Integer
        Get
            Return mAccountingYear
        End Get
        Set(Value As Integer)
            mAccountingYear = Value
        End Set
    End Property

    Public Property AccountingPeriod As Integer
        Get
            Return mAccountingPeriod
        End Get
        Set(Value As Integer)
            mAccountingPeriod = Value
        End Set
    End Property

    Public Property JournalTypeCode As String
        Get
            Return mJournalTypeCode
        End Get
        Set(Value As String)
            mJournalTypeCode = Value
        End Set
    End Property

    Public Property UserId As String
        Get
            Return mUserId
        End Get
        Set(Value As String)
            mUserId = value
        End Set
    End Property

    Public Property JournalPostingDate As Date
        Get
            Return mJournalPostingDate
        End Get
        Set(Value As Date)
            mJournalPostingDate = Value
        End Set
    End Property

    Public Property JournalStatusCode As String
        Get
            Return mJournalStatusCode
        End Get
        Set(Value As String)
            mJournalStatusCode = Value
        End Set
    End Property

    Public Property JournalDescription As String
        Get
            Return mJournalDescription
        End Get
        Set(Value As String)
            mJournalDescription = Value
        End Set
    End Property

    Public Property ValueTypeCode As String
        Get
            Return mValueTypeCode
        End Get
        Set(Value As String)
            mValueTypeCode = Value
        End Set
    End Property

    Public Property AccrualCode As String
        Get
            Return mAccrualCode
        End Get
        Set(Value As String)
            mAccrualCode = Value
        End Set
    End Property

    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(Value As Date)
            mModifyDate = Value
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

    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property CreateUser As String
        Get
            Return mCreateUser
        End Get
        Set(Value As String)
            mCreateUser = Value
        End Set
    End Property
#End Region

#Region "Constructor"

    ''' <summary>
    ''' InitObject must run here because Verify calls Equals on the string fields, and that only
    ''' works once they hold "" rather than Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()

    End Sub

#End Region

#Region "BusinessObject Overrides Methods"

    ''' <summary>
    ''' Field mappings are loaded before the reset, so the private fields always start from the
    ''' values set below.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.FinancialManagement.Mapping.JournalMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mJournalId = 0
        mAccountingYear = 0
        mAccountingPeriod = 0
        mJournalTypeCode = ""
        mUserId = ""
        mJournalPostingDate = Date.MinValue
        mJournalStatusCode = ""
        mJournalDescription = ""
        mValueTypeCode = ""
        mAccrualCode = ""
        mModifyDate = Date.MinValue
        mModifyUser = ""
        mCreateDate = Date.MinValue
        mCreateUser = ""

    End Sub

    ''' <summary>
    ''' Verify clears old rules, then checks six values: year and period must be above zero, and
    ''' type, status, description and value type must not be empty. Five checks use message 10122
    ''' and the description check uses 10032, each with "{Control Label}" replaced by the field's
    ''' label. UserId, AccrualCode, JournalPostingDate and the audit fields are not checked. For
    ''' example, AccountingYear 0, AccountingPeriod 3 and all four strings "" give five rules: every
    ''' check fails except the period.
    ''' </summary>
    Public Overrides Sub Verify()

        BrokenRules.Clear()
        Dim resourceMessageText As New ResourceManager()

        Try
            ' Zero and negative values are both rejected, so a fresh object with year 0 always
            ' fails this check.
            If Me.AccountingYear <= 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Accounting Year"), "", "AccountingYear")
            End If

            If Me.AccountingPeriod <= 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Accounting Period"), "", "AccountingPeriod")
            End If

            ' Only an exact empty string fails here, so whitespace such as "  " passes. If the
            ' property was set to Nothing, Equals throws, the Catch records that message, and the
            ' checks after it do not run.
            If Me.JournalTypeCode.Equals(String.Empty) = True Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Journal Type Code"), "", "JournalTypeCode")
            End If

            If Me.JournalStatusCode.Equals(String.Empty) = True Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Journal Status Code"), "", "JournalStatusCode")
            End If
            If Me.JournalDescription.Equals(String.Empty) = True Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Journal Description"), "", "JournalDescription")
            End If
            If Me.ValueTypeCode.Equals(String.Empty) = True Then
                Me.BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10122D).Replace("{Control Label}", "Value Type Code"), "", "ValueTypeCode")
            End If

        Catch ex As Exception
            Me.BrokenRules.Add(LevelTypeEnum.Err, ex.Message, "", "")
        Finally
            ' Drops the ResourceManager reference on every path out of the Try block.
            resourceMessageText = Nothing

        End Try

    End Sub

#End Region

End Class

#End Region
