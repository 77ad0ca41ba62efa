' A user control for editing a question's name and text. Its properties decide whether each field
' is required and whether its layout row is shown. During verification it adds an error rule for
' each required field left empty. Required state is kept through the base control's IsRequired
' setting rather than in fields here.
Imports WIC.Windows.Common
Imports WIC.Common

Public Class ctlQuestionEdit
    Inherits WIC.Windows.Common.BaseUserControl

    ''' <summary>
    ''' These values are row positions in tplLayout, with the name row at 0 and the question text
    ''' row at 1, so moving those rows means updating these values.
    ''' </summary>
    Private Enum RowIndex
        Name = 0
        Text = 1
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Property Procedures"

    <ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireName() As Boolean
        Get
            Return Me.IsRequired(txtName)
        End Get
        Set(ByVal Value As Boolean)
            Me.IsRequired(txtName) = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireQuestion() As Boolean
        Get
            Return Me.IsRequired(txtQuestion)
        End Get
        Set(ByVal Value As Boolean)
            Me.IsRequired(txtQuestion) = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(True)> _
    Public Overridable Property ShowName() As Boolean
        Get
            ' Visibility is read from and written to the whole layout row, not the text box alone.
            Return tplLayout.RowVisible(RowIndex.Name)
        End Get
        Set(ByVal Value As Boolean)
            tplLayout.RowVisible(RowIndex.Name) = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(True)> _
    Public Overridable Property ShowQuestion() As Boolean
        Get
            Return tplLayout.RowVisible(RowIndex.Text)
        End Get
        Set(ByVal Value As Boolean)
            tplLayout.RowVisible(RowIndex.Text) = Value
        End Set
    End Property

#End Region

#Region "VerifyControls"

    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)
        ' Each check runs on its own, so if both required fields are empty, two Error rules are
        ' added.
        If IsRequired(Me.txtName) AndAlso Me.txtName.HasNoValue Then
            Dim sMessage As String
            ' The message comes from resource string 10604, filled with the field's label caption,
            ' so renaming the label changes the error text.
            sMessage = ResourceManager.GetString(10604, Me.lblName.Text)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, sMessage, "", Me.txtName.Tag)
        End If
        If IsRequired(Me.txtQuestion) AndAlso Me.txtQuestion.HasNoValue Then
            Dim sMessage As String
            sMessage = ResourceManager.GetString(10604, Me.lblQuestion.Text)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, sMessage, "", Me.txtQuestion.Tag)
        End If
    End Sub

#End Region

    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)
        MyBase.OnModeChanged(e)

    End Sub

End Class
