Partial Class ctlQuestion
    Inherits WIC.Windows.Common.BaseUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.txtQuestion = New System.Windows.Forms.TextBox
        Me.lblQuestion = New WIC.Windows.Common.LabelControl
        Me.lblAnswerRequired = New System.Windows.Forms.Label
        Me.lblMultipleAnswer = New WIC.Windows.Common.LabelControl
        Me.lblShortAnswer = New WIC.Windows.Common.LabelControl
        Me.cboAnswer = New WIC.Windows.Common.ComboBoxControl
        Me.lstAnswer = New WIC.Windows.Common.ListBoxControl
        Me.lblSingleAnswer = New WIC.Windows.Common.LabelControl
        Me.txtComment = New WIC.Windows.Common.TextBoxControl
        Me.lblComments = New WIC.Windows.Common.LabelControl
        Me.txtShortAnswer = New WIC.Windows.Common.TextBoxControl
        Me.btnCopyAnswer = New WIC.Windows.Common.ButtonControl
        Me.grpRiskFactors = New System.Windows.Forms.GroupBox
        Me.tlpRiskFactors = New WIC.Windows.Common.TableLayoutPanelControl
        Me.lstRiskFactors = New WIC.Windows.Common.ListBoxControl
        Me.tlpRiskFactorButtons = New WIC.Windows.Common.TableLayoutPanelControl
        Me.btnDelete = New WIC.Windows.Common.ButtonControl
        Me.btnAdd = New WIC.Windows.Common.ButtonControl
        Me.tlpLayout.SuspendLayout()
        Me.grpRiskFactors.SuspendLayout()
        Me.tlpRiskFactors.SuspendLayout()
        Me.tlpRiskFactorButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 3
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.txtQuestion, 2, 0)
        Me.tlpLayout.Controls.Add(Me.lblQuestion, 1, 0)
        Me.tlpLayout.Controls.Add(Me.lblAnswerRequired, 0, 0)
        Me.tlpLayout.Controls.Add(Me.lblMultipleAnswer, 1, 2)
        Me.tlpLayout.Controls.Add(Me.lblShortAnswer, 1, 3)
        Me.tlpLayout.Controls.Add(Me.cboAnswer, 2, 1)
        Me.tlpLayout.Controls.Add(Me.lstAnswer, 2, 2)
        Me.tlpLayout.Controls.Add(Me.lblSingleAnswer, 1, 1)
        Me.tlpLayout.Controls.Add(Me.txtComment, 2, 5)
        Me.tlpLayout.Controls.Add(Me.lblComments, 1, 5)
        Me.tlpLayout.Controls.Add(Me.txtShortAnswer, 2, 3)
        Me.tlpLayout.Controls.Add(Me.btnCopyAnswer, 2, 4)
        Me.tlpLayout.Controls.Add(Me.grpRiskFactors, 2, 6)
        Me.tlpLayout.Location = New System.Drawing.Point(0, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 7
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.17258!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.76622!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0306!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0306!))
        Me.tlpLayout.Size = New System.Drawing.Size(776, 544)
        Me.tlpLayout.TabIndex = 0
        '
        'txtQuestion
        '
        Me.txtQuestion.AcceptsReturn = True
        Me.txtQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestion.BackColor = System.Drawing.SystemColors.Control
        Me.txtQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestion.Location = New System.Drawing.Point(89, 3)
        Me.txtQuestion.Margin = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.ReadOnly = True
        Me.txtQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(684, 65)
        Me.txtQuestion.TabIndex = 2
        Me.txtQuestion.Tag = "txtQuestion"
        '
        'lblQuestion
        '
        Me.lblQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuestion.Location = New System.Drawing.Point(22, 3)
        Me.lblQuestion.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(61, 19)
        Me.lblQuestion.TabIndex = 1
        Me.lblQuestion.Text = "Question"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnswerRequired
        '
        Me.lblAnswerRequired.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnswerRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnswerRequired.ForeColor = System.Drawing.Color.Red
        Me.lblAnswerRequired.Location = New System.Drawing.Point(0, 0)
        Me.lblAnswerRequired.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAnswerRequired.Name = "lblAnswerRequired"
        Me.lblAnswerRequired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnswerRequired.Size = New System.Drawing.Size(19, 75)
        Me.lblAnswerRequired.TabIndex = 0
        Me.lblAnswerRequired.Text = "*"
        Me.lblAnswerRequired.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMultipleAnswer
        '
        Me.lblMultipleAnswer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMultipleAnswer.Location = New System.Drawing.Point(22, 108)
        Me.lblMultipleAnswer.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMultipleAnswer.Name = "lblMultipleAnswer"
        Me.lblMultipleAnswer.Size = New System.Drawing.Size(61, 17)
        Me.lblMultipleAnswer.TabIndex = 5
        Me.lblMultipleAnswer.Text = "Answer"
        Me.lblMultipleAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShortAnswer
        '
        Me.lblShortAnswer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShortAnswer.Location = New System.Drawing.Point(22, 219)
        Me.lblShortAnswer.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblShortAnswer.Name = "lblShortAnswer"
        Me.lblShortAnswer.Size = New System.Drawing.Size(61, 19)
        Me.lblShortAnswer.TabIndex = 7
        Me.lblShortAnswer.Text = "Answer"
        Me.lblShortAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAnswer
        '
        Me.cboAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAnswer.Location = New System.Drawing.Point(89, 79)
        Me.cboAnswer.Name = "cboAnswer"
        Me.cboAnswer.Size = New System.Drawing.Size(684, 21)
        Me.cboAnswer.TabIndex = 4
        Me.cboAnswer.Tag = "cboAnswer"
        '
        'lstAnswer
        '
        Me.lstAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAnswer.Location = New System.Drawing.Point(89, 108)
        Me.lstAnswer.Name = "lstAnswer"
        Me.lstAnswer.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstAnswer.Size = New System.Drawing.Size(684, 95)
        Me.lstAnswer.TabIndex = 6
        Me.lstAnswer.Tag = "lstAnswer"
        '
        'lblSingleAnswer
        '
        Me.lblSingleAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSingleAnswer.Location = New System.Drawing.Point(22, 80)
        Me.lblSingleAnswer.Name = "lblSingleAnswer"
        Me.lblSingleAnswer.Size = New System.Drawing.Size(61, 20)
        Me.lblSingleAnswer.TabIndex = 3
        Me.lblSingleAnswer.Text = "Answer"
        Me.lblSingleAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.Location = New System.Drawing.Point(89, 342)
        Me.txtComment.MaxLength = 4000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(684, 96)
        Me.txtComment.TabIndex = 11
        Me.txtComment.Tag = "txtComment"
        Me.txtComment.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtComment.WordWrap = True
        '
        'lblComments
        '
        Me.lblComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblComments.Location = New System.Drawing.Point(22, 342)
        Me.lblComments.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(61, 19)
        Me.lblComments.TabIndex = 10
        Me.lblComments.Text = "Comments"
        Me.lblComments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShortAnswer
        '
        Me.txtShortAnswer.AcceptsReturn = True
        Me.txtShortAnswer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShortAnswer.BackColor = System.Drawing.SystemColors.Window
        Me.txtShortAnswer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShortAnswer.Location = New System.Drawing.Point(89, 219)
        Me.txtShortAnswer.MaxLength = 4000
        Me.txtShortAnswer.Multiline = True
        Me.txtShortAnswer.Name = "txtShortAnswer"
        Me.txtShortAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShortAnswer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShortAnswer.Size = New System.Drawing.Size(684, 87)
        Me.txtShortAnswer.TabIndex = 8
        Me.txtShortAnswer.Tag = "txtAnswer"
        Me.txtShortAnswer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtShortAnswer.WordWrap = True
        '
        'btnCopyAnswer
        '
        Me.btnCopyAnswer.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCopyAnswer.Location = New System.Drawing.Point(525, 312)
        Me.btnCopyAnswer.Name = "btnCopyAnswer"
        Me.btnCopyAnswer.Size = New System.Drawing.Size(248, 23)
        Me.btnCopyAnswer.TabIndex = 9
        Me.btnCopyAnswer.Text = "C&opy Answer from Other Household Member"
        '
        'grpRiskFactors
        '
        Me.grpRiskFactors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRiskFactors.Controls.Add(Me.tlpRiskFactors)
        Me.grpRiskFactors.Location = New System.Drawing.Point(89, 444)
        Me.grpRiskFactors.Name = "grpRiskFactors"
        Me.grpRiskFactors.Size = New System.Drawing.Size(684, 97)
        Me.grpRiskFactors.TabIndex = 12
        Me.grpRiskFactors.TabStop = False
        Me.grpRiskFactors.Text = "Risk Factors"
        '
        'tlpRiskFactors
        '
        Me.tlpRiskFactors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpRiskFactors.ColumnCount = 2
        Me.tlpRiskFactors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRiskFactors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpRiskFactors.Controls.Add(Me.lstRiskFactors, 0, 0)
        Me.tlpRiskFactors.Controls.Add(Me.tlpRiskFactorButtons, 1, 0)
        Me.tlpRiskFactors.Location = New System.Drawing.Point(3, 16)
        Me.tlpRiskFactors.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRiskFactors.Name = "tlpRiskFactors"
        Me.tlpRiskFactors.RowCount = 1
        Me.tlpRiskFactors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRiskFactors.Size = New System.Drawing.Size(678, 78)
        Me.tlpRiskFactors.TabIndex = 0
        '
        'lstRiskFactors
        '
        Me.lstRiskFactors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstRiskFactors.Location = New System.Drawing.Point(3, 3)
        Me.lstRiskFactors.Name = "lstRiskFactors"
        Me.lstRiskFactors.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstRiskFactors.Size = New System.Drawing.Size(592, 69)
        Me.lstRiskFactors.TabIndex = 0
        Me.lstRiskFactors.Tag = "lstRiskFactors"
        '
        'tlpRiskFactorButtons
        '
        Me.tlpRiskFactorButtons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpRiskFactorButtons.ColumnCount = 1
        Me.tlpRiskFactorButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRiskFactorButtons.Controls.Add(Me.btnDelete, 0, 1)
        Me.tlpRiskFactorButtons.Controls.Add(Me.btnAdd, 0, 0)
        Me.tlpRiskFactorButtons.Location = New System.Drawing.Point(598, 0)
        Me.tlpRiskFactorButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRiskFactorButtons.Name = "tlpRiskFactorButtons"
        Me.tlpRiskFactorButtons.RowCount = 2
        Me.tlpRiskFactorButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRiskFactorButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRiskFactorButtons.Size = New System.Drawing.Size(80, 78)
        Me.tlpRiskFactorButtons.TabIndex = 1
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(3, 42)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(74, 23)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "&Delete"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(3, 13)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(74, 23)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "&Add"
        '
        'ctlQuestion
        '
        Me.Controls.Add(Me.tlpLayout)
        Me.Name = "ctlQuestion"
        Me.Size = New System.Drawing.Size(776, 544)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpLayout.PerformLayout()
        Me.grpRiskFactors.ResumeLayout(False)
        Me.tlpRiskFactors.ResumeLayout(False)
        Me.tlpRiskFactorButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblAnswerRequired As System.Windows.Forms.Label
    Friend WithEvents lblQuestion As Common.LabelControl
    Friend WithEvents lblSingleAnswer As Common.LabelControl
    Friend WithEvents lblMultipleAnswer As Common.LabelControl
    Friend WithEvents lblShortAnswer As Common.LabelControl
    Friend WithEvents lblComments As Common.LabelControl
    Friend WithEvents txtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents cboAnswer As Common.ComboBoxControl
    Friend WithEvents txtShortAnswer As Common.TextBoxControl
    Friend WithEvents lstAnswer As Common.ListBoxControl
    Friend WithEvents txtComment As Common.TextBoxControl
    Friend WithEvents btnCopyAnswer As Common.ButtonControl
    Friend WithEvents grpRiskFactors As System.Windows.Forms.GroupBox
    Friend WithEvents tlpRiskFactors As Common.TableLayoutPanelControl
    Friend WithEvents lstRiskFactors As Common.ListBoxControl
    Friend WithEvents tlpRiskFactorButtons As Common.TableLayoutPanelControl
    Friend WithEvents btnAdd As Common.ButtonControl
    Friend WithEvents btnDelete As Common.ButtonControl
    Friend WithEvents tlpLayout As Common.TableLayoutPanelControl

End Class
