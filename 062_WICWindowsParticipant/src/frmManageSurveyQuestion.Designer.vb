<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageSurveyQuestion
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayoout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.cboWicStatus = New System.Windows.Forms.ComboBox
        Me.cboRequired = New System.Windows.Forms.ComboBox
        Me.lblQuestionIDValue = New System.Windows.Forms.Label
        Me.lblRequireanAnswer = New System.Windows.Forms.Label
        Me.txtQuestion = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClearCollectedAnswers = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblWICCategory = New System.Windows.Forms.Label
        Me.lblQuestionID = New System.Windows.Forms.Label
        Me.grpScreenPosition = New System.Windows.Forms.GroupBox
        Me.rdoSixth = New System.Windows.Forms.RadioButton
        Me.rdoNotInUse = New System.Windows.Forms.RadioButton
        Me.rdoFifth = New System.Windows.Forms.RadioButton
        Me.rdoFirst = New System.Windows.Forms.RadioButton
        Me.rdoFourth = New System.Windows.Forms.RadioButton
        Me.rdoSecond = New System.Windows.Forms.RadioButton
        Me.rdoThird = New System.Windows.Forms.RadioButton
        Me.lblLastClearedResetValue = New System.Windows.Forms.Label
        Me.lblLastClearedReset = New System.Windows.Forms.Label
        Me.tlpLayoout.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpScreenPosition.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayoout
        '
        Me.tlpLayoout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayoout.ColumnCount = 2
        Me.tlpLayoout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpLayoout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpLayoout.Controls.Add(Me.cboWicStatus, 1, 0)
        Me.tlpLayoout.Controls.Add(Me.cboRequired, 1, 3)
        Me.tlpLayoout.Controls.Add(Me.lblQuestionIDValue, 1, 1)
        Me.tlpLayoout.Controls.Add(Me.lblRequireanAnswer, 0, 3)
        Me.tlpLayoout.Controls.Add(Me.txtQuestion, 1, 2)
        Me.tlpLayoout.Controls.Add(Me.Panel1, 0, 6)
        Me.tlpLayoout.Controls.Add(Me.lblQuestion, 0, 2)
        Me.tlpLayoout.Controls.Add(Me.lblWICCategory, 0, 0)
        Me.tlpLayoout.Controls.Add(Me.lblQuestionID, 0, 1)
        Me.tlpLayoout.Controls.Add(Me.grpScreenPosition, 0, 4)
        Me.tlpLayoout.Controls.Add(Me.lblLastClearedResetValue, 1, 5)
        Me.tlpLayoout.Controls.Add(Me.lblLastClearedReset, 0, 5)
        Me.tlpLayoout.Location = New System.Drawing.Point(0, 3)
        Me.tlpLayoout.Name = "tlpLayoout"
        Me.tlpLayoout.RowCount = 7
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayoout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayoout.Size = New System.Drawing.Size(536, 228)
        Me.tlpLayoout.TabIndex = 1
        '
        'cboWicStatus
        '
        Me.cboWicStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicStatus.Location = New System.Drawing.Point(125, 3)
        Me.cboWicStatus.Name = "cboWicStatus"
        Me.cboWicStatus.Size = New System.Drawing.Size(181, 21)
        Me.cboWicStatus.TabIndex = 1
        Me.cboWicStatus.Tag = "WIC Category"
        '
        'cboRequired
        '
        Me.cboRequired.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRequired.Location = New System.Drawing.Point(125, 82)
        Me.cboRequired.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.cboRequired.Name = "cboRequired"
        Me.cboRequired.Size = New System.Drawing.Size(181, 21)
        Me.cboRequired.TabIndex = 7
        Me.cboRequired.Tag = "Require an Answer"
        '
        'lblQuestionIDValue
        '
        Me.lblQuestionIDValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQuestionIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblQuestionIDValue.Location = New System.Drawing.Point(124, 28)
        Me.lblQuestionIDValue.Margin = New System.Windows.Forms.Padding(2, 2, 3, 2)
        Me.lblQuestionIDValue.Name = "lblQuestionIDValue"
        Me.lblQuestionIDValue.Size = New System.Drawing.Size(351, 22)
        Me.lblQuestionIDValue.TabIndex = 3
        Me.lblQuestionIDValue.Text = "Question ID Value"
        Me.lblQuestionIDValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRequireanAnswer
        '
        Me.lblRequireanAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRequireanAnswer.Location = New System.Drawing.Point(3, 78)
        Me.lblRequireanAnswer.Name = "lblRequireanAnswer"
        Me.lblRequireanAnswer.Size = New System.Drawing.Size(116, 26)
        Me.lblRequireanAnswer.TabIndex = 6
        Me.lblRequireanAnswer.Tag = ""
        Me.lblRequireanAnswer.Text = "Require an Answer"
        Me.lblRequireanAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQuestion
        '
        Me.txtQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestion.Location = New System.Drawing.Point(125, 55)
        Me.txtQuestion.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtQuestion.MaxLength = 50
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Size = New System.Drawing.Size(404, 20)
        Me.txtQuestion.TabIndex = 5
        Me.txtQuestion.Tag = "Question"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayoout.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.btnClearCollectedAnswers)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Location = New System.Drawing.Point(0, 185)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(539, 43)
        Me.Panel1.TabIndex = 9
        '
        'btnClearCollectedAnswers
        '
        Me.btnClearCollectedAnswers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearCollectedAnswers.Location = New System.Drawing.Point(10, 12)
        Me.btnClearCollectedAnswers.Name = "btnClearCollectedAnswers"
        Me.btnClearCollectedAnswers.Size = New System.Drawing.Size(176, 23)
        Me.btnClearCollectedAnswers.TabIndex = 0
        Me.btnClearCollectedAnswers.Text = "Clear/Reset Collected Answers"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(457, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(376, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'lblQuestion
        '
        Me.lblQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuestion.Location = New System.Drawing.Point(3, 52)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(116, 26)
        Me.lblQuestion.TabIndex = 4
        Me.lblQuestion.Text = "Question"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWICCategory
        '
        Me.lblWICCategory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWICCategory.Location = New System.Drawing.Point(3, 0)
        Me.lblWICCategory.Name = "lblWICCategory"
        Me.lblWICCategory.Size = New System.Drawing.Size(116, 26)
        Me.lblWICCategory.TabIndex = 0
        Me.lblWICCategory.Tag = ""
        Me.lblWICCategory.Text = "WIC Category"
        Me.lblWICCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuestionID
        '
        Me.lblQuestionID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuestionID.Location = New System.Drawing.Point(3, 26)
        Me.lblQuestionID.Name = "lblQuestionID"
        Me.lblQuestionID.Size = New System.Drawing.Size(116, 26)
        Me.lblQuestionID.TabIndex = 2
        Me.lblQuestionID.Text = "Question ID"
        Me.lblQuestionID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpScreenPosition
        '
        Me.grpScreenPosition.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayoout.SetColumnSpan(Me.grpScreenPosition, 2)
        Me.grpScreenPosition.Controls.Add(Me.rdoSixth)
        Me.grpScreenPosition.Controls.Add(Me.rdoNotInUse)
        Me.grpScreenPosition.Controls.Add(Me.rdoFifth)
        Me.grpScreenPosition.Controls.Add(Me.rdoFirst)
        Me.grpScreenPosition.Controls.Add(Me.rdoFourth)
        Me.grpScreenPosition.Controls.Add(Me.rdoSecond)
        Me.grpScreenPosition.Controls.Add(Me.rdoThird)
        Me.grpScreenPosition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScreenPosition.Location = New System.Drawing.Point(10, 107)
        Me.grpScreenPosition.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.grpScreenPosition.Name = "grpScreenPosition"
        Me.grpScreenPosition.Size = New System.Drawing.Size(519, 49)
        Me.grpScreenPosition.TabIndex = 8
        Me.grpScreenPosition.TabStop = False
        Me.grpScreenPosition.Text = "Screen Position"
        '
        'rdoSixth
        '
        Me.rdoSixth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSixth.Location = New System.Drawing.Point(459, 18)
        Me.rdoSixth.Name = "rdoSixth"
        Me.rdoSixth.Size = New System.Drawing.Size(50, 18)
        Me.rdoSixth.TabIndex = 6
        Me.rdoSixth.Text = "6th"
        '
        'rdoNotInUse
        '
        Me.rdoNotInUse.Checked = True
        Me.rdoNotInUse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoNotInUse.Location = New System.Drawing.Point(16, 18)
        Me.rdoNotInUse.Name = "rdoNotInUse"
        Me.rdoNotInUse.Size = New System.Drawing.Size(86, 18)
        Me.rdoNotInUse.TabIndex = 0
        Me.rdoNotInUse.TabStop = True
        Me.rdoNotInUse.Text = "Not in Use"
        '
        'rdoFifth
        '
        Me.rdoFifth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFifth.Location = New System.Drawing.Point(389, 18)
        Me.rdoFifth.Name = "rdoFifth"
        Me.rdoFifth.Size = New System.Drawing.Size(54, 18)
        Me.rdoFifth.TabIndex = 5
        Me.rdoFifth.Text = "5th"
        '
        'rdoFirst
        '
        Me.rdoFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFirst.Location = New System.Drawing.Point(111, 18)
        Me.rdoFirst.Name = "rdoFirst"
        Me.rdoFirst.Size = New System.Drawing.Size(54, 18)
        Me.rdoFirst.TabIndex = 1
        Me.rdoFirst.Text = "1st"
        '
        'rdoFourth
        '
        Me.rdoFourth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFourth.Location = New System.Drawing.Point(321, 18)
        Me.rdoFourth.Name = "rdoFourth"
        Me.rdoFourth.Size = New System.Drawing.Size(54, 18)
        Me.rdoFourth.TabIndex = 4
        Me.rdoFourth.Text = "4th"
        '
        'rdoSecond
        '
        Me.rdoSecond.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSecond.Location = New System.Drawing.Point(179, 18)
        Me.rdoSecond.Name = "rdoSecond"
        Me.rdoSecond.Size = New System.Drawing.Size(54, 18)
        Me.rdoSecond.TabIndex = 2
        Me.rdoSecond.Text = "2nd"
        '
        'rdoThird
        '
        Me.rdoThird.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoThird.Location = New System.Drawing.Point(252, 18)
        Me.rdoThird.Name = "rdoThird"
        Me.rdoThird.Size = New System.Drawing.Size(50, 18)
        Me.rdoThird.TabIndex = 3
        Me.rdoThird.Text = "3rd"
        '
        'lblLastClearedResetValue
        '
        Me.lblLastClearedResetValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLastClearedResetValue.AutoSize = True
        Me.lblLastClearedResetValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastClearedResetValue.Location = New System.Drawing.Point(125, 159)
        Me.lblLastClearedResetValue.Name = "lblLastClearedResetValue"
        Me.lblLastClearedResetValue.Size = New System.Drawing.Size(411, 26)
        Me.lblLastClearedResetValue.TabIndex = 1
        Me.lblLastClearedResetValue.Text = "11/21/1999 9:35:45 AM"
        Me.lblLastClearedResetValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastClearedReset
        '
        Me.lblLastClearedReset.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLastClearedReset.Location = New System.Drawing.Point(3, 159)
        Me.lblLastClearedReset.Name = "lblLastClearedReset"
        Me.lblLastClearedReset.Size = New System.Drawing.Size(116, 26)
        Me.lblLastClearedReset.TabIndex = 10
        Me.lblLastClearedReset.Text = "Last Cleared/Reset"
        Me.lblLastClearedReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmManageSurveyQuestion
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(536, 233)
        Me.Controls.Add(Me.tlpLayoout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmManageSurveyQuestion"
        Me.Text = "frmManageSurveyQuestion"
        Me.tlpLayoout.ResumeLayout(False)
        Me.tlpLayoout.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.grpScreenPosition.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpLayoout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents cboWicStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboRequired As System.Windows.Forms.ComboBox
    Friend WithEvents lblQuestionIDValue As System.Windows.Forms.Label
    Friend WithEvents lblRequireanAnswer As System.Windows.Forms.Label
    Friend WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClearCollectedAnswers As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblLastClearedResetValue As System.Windows.Forms.Label
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents lblWICCategory As System.Windows.Forms.Label
    Friend WithEvents lblQuestionID As System.Windows.Forms.Label
    Friend WithEvents grpScreenPosition As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSixth As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNotInUse As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFifth As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFirst As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFourth As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSecond As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThird As System.Windows.Forms.RadioButton
    Friend WithEvents lblLastClearedReset As System.Windows.Forms.Label
End Class
