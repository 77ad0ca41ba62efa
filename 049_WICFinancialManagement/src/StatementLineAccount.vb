' Links a statement row to a financial account code and a natural account code, repeating the
' StatementId, StatementPageNumber and StatementRowId fields that StatementLine carries, with
' audit stamps, as a BusinessObject. The constructor runs InitObject, which attaches
' StatementLineAccountMapping field mappings, loads FieldValues from them and zeroes or empties
' every field. Verify then requires all five integer fields to be nonzero, and
' StatementLineAccounts holds instances for typed, indexed access.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping

Public Class StatementLineAccount
    Inherits BusinessObject

#Region " Private member variables "

    Private mStatementId As Integer
    Private mStatementPageNumber As Integer
    Private mStatementRowId As Integer
    Private mFinancialAccountCode As Integer
    Private mNaturalAccountCode As Integer
    Private mModifyDate As Date
    Private mModifyUser As String
    Private mCreateDate As Date
    Private mCreateUser As String


#End Region

#Region " Public Properties "

    Public Property StatementId() As Integer
        Get
            Return mStatementId
        End Get
        Set(ByVal Value As Integer)
            mStatementId = Value
        End Set
    End Property
    Public Property StatementPageNumber() As Integer
        Get
            Return mStatementPageNumber
        End Get
        Set(ByVal Value As Integer)
            mStatementPageNumber = Value
        End Set
    End Property
    Public Property StatementRowId() As Integer
        Get
            Return mStatementRowId
        End Get
        Set(ByVal Value As Integer)
            mStatementRowId = Value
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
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

#End Region

#Region " Constructors "

    Public Sub New()
        Call InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    Protected Overrides Sub InitObject()

        ' FieldMappings has to be set before FieldValues.Load, since Load is handed that same
        ' object.
        FieldMappings = StatementLineAccountMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStatementId = 0
        mStatementPageNumber = 0
        mStatementRowId = 0
        mFinancialAccountCode = 0
        mNaturalAccountCode = 0
        ' The date fields take Date's default value (DateTime.MinValue) here, not a null.
        mModifyDate = Nothing
        mModifyUser = ""
        mCreateDate = Nothing
        mCreateUser = ""

    End Sub

    Public Overrides Sub Verify()

        ' Clearing first keeps rules from an earlier call from surviving into this result.
        BrokenRules.Clear()
        Dim resources As New ResourceManager
        Try
            ' Each field is checked on its own, so one call can record up to five Fatal rules. For
            ' example, StatementId 3, page 1, row 2, FinancialAccountCode 0 and NaturalAccountCode
            ' 0 yields exactly two, for the two account codes. Only zero fails, so negative codes
            ' pass.
            If StatementId.Equals(0) Then
                ' Message 10032 has a {Control Label} placeholder filled with the field label, and
                ' the last argument names the property the rule is attached to.
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement Id"), "", "StatementId")
            End If
            If StatementPageNumber.Equals(0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement PageNumber"), "", "StatementPageNumber")
            End If
            If StatementRowId.Equals(0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement Row Id"), "", "StatementRowId")
            End If
            ' Both account codes are plain integers, so a freshly initialized object fails here
            ' until real codes are assigned.
            If FinancialAccountCode.Equals(0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Financial AccountCode"), "", "FinancialAccountCode")
            End If
            If NaturalAccountCode.Equals(0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "NaturalAccount Code "), "", "NaturalAccountCode")
            End If
        Catch ex As Exception
            ' Any exception raised during the checks is recorded as a Fatal rule with its message
            ' and an empty property name, so callers see it in BrokenRules rather than as a thrown
            ' error.
            BrokenRules.Add(Rule.LevelTypeEnum.Fatal, ex.Message, "", "")
        Finally
            resources = Nothing
        End Try

    End Sub

#End Region

End Class
