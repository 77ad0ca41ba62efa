<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageSurveyAnswer
    Inherits WIC.Windows.Common.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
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
        Me.tlpLayout = New System.Windows.Forms.TableLayoutPanel
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblQuestionValue = New System.Windows.Forms.Label
        Me.lblAnswerID = New System.Windows.Forms.Label
        Me.lblAnswerIDValue = New System.Windows.Forms.Label
        Me.lblAnswer = New System.Windows.Forms.Label
        Me.txtAnswer = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblSortValue = New System.Windows.Forms.Label
        Me.cboSortValue = New System.Windows.Forms.ComboBox
        Me.tlpLayout.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 2
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.chkActive, 1, 3)
        Me.tlpLayout.Controls.Add(Me.lblQuestion, 0, 0)
        Me.tlpLayout.Controls.Add(Me.lblQuestionValue, 1, 0)
        Me.tlpLayout.Controls.Add(Me.lblAnswerID, 0, 1)
        Me.tlpLayout.Controls.Add(Me.lblAnswerIDValue, 1, 1)
        Me.tlpLayout.Controls.Add(Me.lblAnswer, 0, 2)
        Me.tlpLayout.Controls.Add(Me.txtAnswer, 1, 2)
        Me.tlpLayout.Controls.Add(Me.Panel1, 1, 6)
        Me.tlpLayout.Controls.Add(Me.lblSortValue, 0, 4)
        Me.tlpLayout.Controls.Add(Me.cboSortValue, 1, 4)
        Me.tlpLayout.Location = New System.Drawing.Point(4, 2)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 7
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(487, 158)
        Me.tlpLayout.TabIndex = 0
        '
        'chkActive
        '
        Me.chkActive.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkActive.Location = New System.Drawing.Point(77, 75)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(407, 17)
        Me.chkActive.TabIndex = 8
        Me.chkActive.Text = "Active"
        '
        'lblQuestion
        '
        Me.lblQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuestion.Location = New System.Drawing.Point(3, 0)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(68, 23)
        Me.lblQuestion.TabIndex = 1
        Me.lblQuestion.Text = "Question"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuestionValue
        '
        Me.lblQuestionValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuestionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblQuestionValue.Location = New System.Drawing.Point(77, 0)
        Me.lblQuestionValue.Name = "lblQuestionValue"
        Me.lblQuestionValue.Size = New System.Drawing.Size(407, 23)
        Me.lblQuestionValue.TabIndex = 2
        Me.lblQuestionValue.Text = "Question Value"
        Me.lblQuestionValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnswerID
        '
        Me.lblAnswerID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnswerID.Location = New System.Drawing.Point(3, 23)
        Me.lblAnswerID.Name = "lblAnswerID"
        Me.lblAnswerID.Size = New System.Drawing.Size(68, 23)
        Me.lblAnswerID.TabIndex = 3
        Me.lblAnswerID.Text = "Answer ID"
        Me.lblAnswerID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnswerIDValue
        '
        Me.lblAnswerIDValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnswerIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnswerIDValue.Location = New System.Drawing.Point(77, 23)
        Me.lblAnswerIDValue.Name = "lblAnswerIDValue"
        Me.lblAnswerIDValue.Size = New System.Drawing.Size(407, 23)
        Me.lblAnswerIDValue.TabIndex = 4
        Me.lblAnswerIDValue.Text = "Answer ID Value"
        Me.lblAnswerIDValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnswer
        '
        Me.lblAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnswer.Location = New System.Drawing.Point(3, 46)
        Me.lblAnswer.Name = "lblAnswer"
        Me.lblAnswer.Size = New System.Drawing.Size(68, 26)
        Me.lblAnswer.TabIndex = 5
        Me.lblAnswer.Text = "Answer"
        Me.lblAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAnswer
        '
        Me.txtAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnswer.Location = New System.Drawing.Point(77, 49)
        Me.txtAnswer.Margin = New System.Windows.Forms.Padding(3, 3, 7, 3)
        Me.txtAnswer.MaxLength = 50
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(403, 20)
        Me.txtAnswer.TabIndex = 6
        Me.txtAnswer.Tag = "Answer"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Location = New System.Drawing.Point(74, 124)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 34)
        Me.Panel1.TabIndex = 20
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(252, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(334, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'lblSortValue
        '
        Me.lblSortValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSortValue.Location = New System.Drawing.Point(3, 95)
        Me.lblSortValue.Name = "lblSortValue"
        Me.lblSortValue.Size = New System.Drawing.Size(68, 26)
        Me.lblSortValue.TabIndex = 9
        Me.lblSortValue.Text = "Sort Value"
        Me.lblSortValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSortValue
        '
        Me.cboSortValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboSortValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSortValue.Location = New System.Drawing.Point(77, 98)
        Me.cboSortValue.Name = "cboSortValue"
        Me.cboSortValue.Size = New System.Drawing.Size(99, 21)
        Me.cboSortValue.TabIndex = 10
        '
        'frmManageSurveyAnswer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(494, 162)
        Me.Controls.Add(Me.tlpLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmManageSurveyAnswer"
        Me.Text = "frmManageSurveyAnswer"
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpLayout.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents lblQuestionValue As System.Windows.Forms.Label
    Friend WithEvents lblAnswerID As System.Windows.Forms.Label
    Friend WithEvents lblAnswerIDValue As System.Windows.Forms.Label
    Friend WithEvents lblAnswer As System.Windows.Forms.Label
    Friend WithEvents txtAnswer As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblSortValue As System.Windows.Forms.Label
    Friend WithEvents cboSortValue As System.Windows.Forms.ComboBox
End Class
