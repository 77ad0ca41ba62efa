' Represents one statement record with an id, description, template name and create/modify audit
' stamps on top of BusinessObject. The constructor runs InitObject, which attaches the
' StatementMapping field mappings, loads FieldValues from them and resets the fields to zero,
' empty or the Date default. Verify rebuilds BrokenRules on each call, so read BrokenRules only
' after calling it.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping

Public Class Statement
    Inherits BusinessObject

#Region " Private member variables "

    Private mStatementId As Integer
    Private mStatementDescription, mStatementTemplateName As String
    Private mStatementPath, mDestinationPath As String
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

    Public Property StatementDescription() As String
        Get
            Return mStatementDescription
        End Get
        Set(ByVal Value As String)
            mStatementDescription = Value
        End Set
    End Property

    Public Property StatementTemplateName() As String
        Get
            Return mStatementTemplateName
        End Get
        Set(ByVal Value As String)
            mStatementTemplateName = Value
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
        Call InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    Protected Overrides Sub InitObject()

        ' FieldMappings must be set before FieldValues.Load, because Load is passed that same
        ' mappings object.
        FieldMappings = StatementMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStatementId = 0
        mStatementDescription = ""
        mStatementTemplateName = ""
        mCreateUser = ""
        ' Assigning Nothing to a Date gives Date's default value (DateTime.MinValue), not a null.
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()

        ' Clearing first means rules from an earlier Verify call do not linger.
        BrokenRules.Clear()
        Dim resources As New ResourceManager
        Try
            ' Only zero is rejected, so a negative id passes; description and template name are
            ' not checked at all.
            If StatementId.Equals(0) Then
                ' Message 10032 carries a {Control Label} placeholder that is filled with the
                ' field's label, and the last argument names the property the rule belongs to.
                BrokenRules.Add(Rule.LevelTypeEnum.Fatal, resources.GetString(10032).Replace("{Control Label}", "Statement Id"), "", "StatementId")
            End If
        Catch ex As Exception
            ' Any exception, such as a failed resource lookup, becomes a Fatal rule with no
            ' property name, so Verify reports the failure instead of throwing.
            BrokenRules.Add(Rule.LevelTypeEnum.Fatal, ex.Message, "", "")
        Finally
            resources = Nothing
        End Try

    End Sub

#End Region

End Class
