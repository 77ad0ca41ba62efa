' Represents one row of a statement, keyed by statement id, page number and row id, with a row
' description and audit stamps, as a BusinessObject. InitObject attaches the StatementLineMapping
' field mappings, loads FieldValues from them and resets every field. Verify rebuilds BrokenRules,
' adding a Fatal rule for each zero key field. StatementLines holds instances of this class for
' indexed, typed access.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping

Public Class StatementLine
    Inherits BusinessObject

#Region " Private member variables "

    Private mStatementId As Integer
    Private mStatementPageNumber As Integer
    Private mStatementRowId As Integer
    Private mStatementRowDescription As String
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date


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
    Public Property StatementRowDescription() As String
        Get
            Return mStatementRowDescription
        End Get
        Set(ByVal Value As String)
            mStatementRowDescription = Value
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

#Region " Constructors "

    Public Sub New()
    End Sub

#End Region

#Region " Overridden methods "

    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before FieldValues.Load, which reads them.
        FieldMappings = StatementLineMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStatementId = 0
        mStatementPageNumber = 0
        mStatementRowId = 0
        mStatementRowDescription = ""
        mCreateUser = ""
        ' Nothing on a Date yields Date's default value (DateTime.MinValue), so the date
        ' properties never return a null.
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()

        ' Starting from an empty list makes BrokenRules reflect only this call's checks.
        BrokenRules.Clear()
        Dim resources As New ResourceManager
        Try
            ' The three checks are independent, so several rules can pile up: StatementId 5 with
            ' page 0 and row 0 gives two Fatal rules, for StatementPageNumber and StatementRowId.
            ' Only zero fails; negative values pass.
            If StatementId.Equals(0) Then
                ' Message 10032 is a template whose {Control Label} placeholder is replaced with
                ' the field's label; the last argument ties the rule to the named property.
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement Id"), "", "StatementId")
            End If
            If StatementPageNumber.Equals(0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement PageNumber"), "", "StatementPageNumber")
            End If
            If StatementRowId.Equals(0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement Row Id"), "", "StatementRowId")
            End If
        Catch ex As Exception
            ' An exception during the checks becomes a Fatal rule carrying its message and no
            ' property name, so Verify does not pass the exception on.
            BrokenRules.Add(Rule.LevelTypeEnum.Fatal, ex.Message, "", "")
        Finally
            resources = Nothing
        End Try

    End Sub

#End Region

End Class
