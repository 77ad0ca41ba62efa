<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageSurveyQuestions
    Inherits WIC.Windows.Common.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvwQuestions As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lvwAnswers As System.Windows.Forms.ListView
    Friend WithEvents btnAddAnswer As System.Windows.Forms.Button
    Friend WithEvents btnEditAnswer As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvwQuestions = New System.Windows.Forms.ListView
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lvwAnswers = New System.Windows.Forms.ListView
        Me.btnAddAnswer = New System.Windows.Forms.Button
        Me.btnEditAnswer = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lvwQuestions
        '
        Me.lvwQuestions.Columns.Add("Question", 300)
        Me.lvwQuestions.Columns.Add("Category", 80)
        Me.lvwQuestions.Columns.Add("Position", 60)
        Me.lvwQuestions.Columns.Add("Required", 60)
        Me.lvwQuestions.FullRowSelect = True
        Me.lvwQuestions.HideSelection = False
        Me.lvwQuestions.Location = New System.Drawing.Point(12, 12)
        Me.lvwQuestions.MultiSelect = False
        Me.lvwQuestions.Name = "lvwQuestions"
        Me.lvwQuestions.Size = New System.Drawing.Size(520, 260)
        Me.lvwQuestions.TabIndex = 0
        Me.lvwQuestions.View = System.Windows.Forms.View.Details
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(295, 282)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(376, 282)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(457, 468)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        '
        'lvwAnswers
        '
        Me.lvwAnswers.Columns.Add("Answers of the selected question", 300)
        Me.lvwAnswers.Columns.Add("Active", 60)
        Me.lvwAnswers.Columns.Add("Sort", 60)
        Me.lvwAnswers.FullRowSelect = True
        Me.lvwAnswers.HideSelection = False
        Me.lvwAnswers.Location = New System.Drawing.Point(12, 311)
        Me.lvwAnswers.MultiSelect = False
        Me.lvwAnswers.Name = "lvwAnswers"
        Me.lvwAnswers.Size = New System.Drawing.Size(520, 150)
        Me.lvwAnswers.TabIndex = 3
        Me.lvwAnswers.View = System.Windows.Forms.View.Details
        '
        'btnAddAnswer
        '
        Me.btnAddAnswer.Location = New System.Drawing.Point(295, 468)
        Me.btnAddAnswer.Name = "btnAddAnswer"
        Me.btnAddAnswer.Size = New System.Drawing.Size(75, 23)
        Me.btnAddAnswer.TabIndex = 4
        Me.btnAddAnswer.Text = "Add A&nswer"
        '
        'btnEditAnswer
        '
        Me.btnEditAnswer.Location = New System.Drawing.Point(376, 468)
        Me.btnEditAnswer.Name = "btnEditAnswer"
        Me.btnEditAnswer.Size = New System.Drawing.Size(75, 23)
        Me.btnEditAnswer.TabIndex = 5
        Me.btnEditAnswer.Text = "Edit Ans&wer"
        '
        'frmManageSurveyQuestions
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(544, 503)
        Me.Controls.Add(Me.lvwQuestions)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvwAnswers)
        Me.Controls.Add(Me.btnAddAnswer)
        Me.Controls.Add(Me.btnEditAnswer)
        Me.Name = "frmManageSurveyQuestions"
        Me.Text = "Survey Questions"
        Me.ResumeLayout(False)

    End Sub

End Class
