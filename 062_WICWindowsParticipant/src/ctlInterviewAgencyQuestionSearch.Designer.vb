Partial Class ctlInterviewAgencyQuestionSearch
    Inherits WIC.Windows.Common.BaseUserControl

    Friend WithEvents ctlEndDate As WIC.Windows.Participant.ctlBeforeAfterRange
    Friend WithEvents lblWICCategory As WIC.Windows.Common.LabelControl
    Friend WithEvents cboWICStatus As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents cboAgeCategory As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblAgeCategory As WIC.Windows.Common.LabelControl
    Friend WithEvents cboBreastfeedingAmount1 As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblBreastfeedingAmount1 As WIC.Windows.Common.LabelControl
    Friend WithEvents cboBreastfeedingAmount2 As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblBreastfeedingAmount2 As WIC.Windows.Common.LabelControl
    Friend WithEvents lblQuestionType As WIC.Windows.Common.LabelControl
    Friend WithEvents lstQuestionType As WIC.Windows.Common.ListBoxControl
    Friend WithEvents lblName As WIC.Windows.Common.LabelControl
    Friend WithEvents txtName As WIC.Windows.Common.TextBoxControl
    Friend WithEvents txtQuestion As WIC.Windows.Common.TextBoxControl
    Friend WithEvents lblQuestion As WIC.Windows.Common.LabelControl
    Friend WithEvents txtQuestionID As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblQuestionID As WIC.Windows.Common.LabelControl
    Friend WithEvents tlpBreastfeedingAmount As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ctlEffectiveDate As WIC.Windows.Participant.ctlBeforeAfterRange

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ctlEffectiveDate = New WIC.Windows.Participant.ctlBeforeAfterRange()
        Me.ctlEndDate = New WIC.Windows.Participant.ctlBeforeAfterRange()
        Me.lblWICCategory = New WIC.Windows.Common.LabelControl()
        Me.cboWICStatus = New WIC.Windows.Common.ComboBoxControl()
        Me.cboAgeCategory = New WIC.Windows.Common.ComboBoxControl()
        Me.lblAgeCategory = New WIC.Windows.Common.LabelControl()
        Me.cboBreastfeedingAmount1 = New WIC.Windows.Common.ComboBoxControl()
        Me.lblBreastfeedingAmount1 = New WIC.Windows.Common.LabelControl()
        Me.cboBreastfeedingAmount2 = New WIC.Windows.Common.ComboBoxControl()
        Me.lblBreastfeedingAmount2 = New WIC.Windows.Common.LabelControl()
        Me.lblQuestionType = New WIC.Windows.Common.LabelControl()
        Me.lstQuestionType = New WIC.Windows.Common.ListBoxControl()
        Me.lblName = New WIC.Windows.Common.LabelControl()
        Me.txtName = New WIC.Windows.Common.TextBoxControl()
        Me.txtQuestion = New WIC.Windows.Common.TextBoxControl()
        Me.lblQuestion = New WIC.Windows.Common.LabelControl()
        Me.txtQuestionID = New WIC.Windows.Common.MaskableTextBox()
        Me.lblQuestionID = New WIC.Windows.Common.LabelControl()
        Me.tlpBreastfeedingAmount = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.tlpBreastfeedingAmount.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctlEffectiveDate
        '
        Me.ctlEffectiveDate.Location = New System.Drawing.Point(3, 3)
        Me.ctlEffectiveDate.Name = "ctlEffectiveDate"
        Me.ctlEffectiveDate.Size = New System.Drawing.Size(331, 48)
        Me.ctlEffectiveDate.TabIndex = 0
        Me.ctlEffectiveDate.Text = "Active Date"
        '
        'ctlEndDate
        '
        Me.ctlEndDate.Location = New System.Drawing.Point(340, 3)
        Me.ctlEndDate.Name = "ctlEndDate"
        Me.ctlEndDate.Size = New System.Drawing.Size(330, 48)
        Me.ctlEndDate.TabIndex = 1
        Me.ctlEndDate.Text = "Inactive Date"
        '
        'lblWICCategory
        '
        Me.lblWICCategory.Location = New System.Drawing.Point(4, 62)
        Me.lblWICCategory.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblWICCategory.Name = "lblWICCategory"
        Me.lblWICCategory.Size = New System.Drawing.Size(129, 19)
        Me.lblWICCategory.TabIndex = 6
        Me.lblWICCategory.Text = "WIC Category"
        Me.lblWICCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.FormattingEnabled = True
        Me.cboWICStatus.Location = New System.Drawing.Point(140, 61)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(185, 21)
        Me.cboWICStatus.TabIndex = 7
        Me.cboWICStatus.Tag = "cboWICCategory"
        '
        'cboAgeCategory
        '
        Me.cboAgeCategory.FormattingEnabled = True
        Me.cboAgeCategory.Location = New System.Drawing.Point(140, 88)
        Me.cboAgeCategory.Name = "cboAgeCategory"
        Me.cboAgeCategory.Size = New System.Drawing.Size(272, 21)
        Me.cboAgeCategory.TabIndex = 12
        Me.cboAgeCategory.Tag = "cboAgeCategory"
        '
        'lblAgeCategory
        '
        Me.lblAgeCategory.Location = New System.Drawing.Point(3, 88)
        Me.lblAgeCategory.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblAgeCategory.Name = "lblAgeCategory"
        Me.lblAgeCategory.Size = New System.Drawing.Size(130, 21)
        Me.lblAgeCategory.TabIndex = 11
        Me.lblAgeCategory.Text = "Age Category"
        Me.lblAgeCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBreastfeedingAmount1
        '
        Me.cboBreastfeedingAmount1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBreastfeedingAmount1.Location = New System.Drawing.Point(136, 3)
        Me.cboBreastfeedingAmount1.Name = "cboBreastfeedingAmount1"
        Me.cboBreastfeedingAmount1.Size = New System.Drawing.Size(273, 21)
        Me.cboBreastfeedingAmount1.TabIndex = 1
        Me.cboBreastfeedingAmount1.Tag = "cboBreastfeedingAmount1"
        '
        'lblBreastfeedingAmount1
        '
        Me.lblBreastfeedingAmount1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBreastfeedingAmount1.Location = New System.Drawing.Point(3, 3)
        Me.lblBreastfeedingAmount1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBreastfeedingAmount1.Name = "lblBreastfeedingAmount1"
        Me.lblBreastfeedingAmount1.Size = New System.Drawing.Size(127, 21)
        Me.lblBreastfeedingAmount1.TabIndex = 0
        Me.lblBreastfeedingAmount1.Text = "Breastfeeding Amount"
        Me.lblBreastfeedingAmount1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBreastfeedingAmount2
        '
        Me.cboBreastfeedingAmount2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBreastfeedingAmount2.FormattingEnabled = True
        Me.cboBreastfeedingAmount2.Location = New System.Drawing.Point(136, 33)
        Me.cboBreastfeedingAmount2.Name = "cboBreastfeedingAmount2"
        Me.cboBreastfeedingAmount2.Size = New System.Drawing.Size(273, 21)
        Me.cboBreastfeedingAmount2.TabIndex = 3
        Me.cboBreastfeedingAmount2.Tag = "cboBreastfeedingAmount2"
        '
        'lblBreastfeedingAmount2
        '
        Me.lblBreastfeedingAmount2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBreastfeedingAmount2.Location = New System.Drawing.Point(3, 33)
        Me.lblBreastfeedingAmount2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBreastfeedingAmount2.Name = "lblBreastfeedingAmount2"
        Me.lblBreastfeedingAmount2.Size = New System.Drawing.Size(127, 19)
        Me.lblBreastfeedingAmount2.TabIndex = 2
        Me.lblBreastfeedingAmount2.Text = "2nd BF Amount"
        Me.lblBreastfeedingAmount2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuestionType
        '
        Me.lblQuestionType.Location = New System.Drawing.Point(340, 62)
        Me.lblQuestionType.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblQuestionType.Name = "lblQuestionType"
        Me.lblQuestionType.Size = New System.Drawing.Size(114, 19)
        Me.lblQuestionType.TabIndex = 8
        Me.lblQuestionType.Text = "Type"
        Me.lblQuestionType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstQuestionType
        '
        Me.lstQuestionType.Location = New System.Drawing.Point(460, 61)
        Me.lstQuestionType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.lstQuestionType.Name = "lstQuestionType"
        Me.lstQuestionType.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstQuestionType.Size = New System.Drawing.Size(210, 43)
        Me.lstQuestionType.TabIndex = 9
        Me.lstQuestionType.Tag = "lstQuestionType"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(676, 9)
        Me.lblName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(52, 20)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(734, 9)
        Me.txtName.Margin = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.Size = New System.Drawing.Size(202, 20)
        Me.txtName.TabIndex = 3
        Me.txtName.Tag = "txtName"
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtQuestion
        '
        Me.txtQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuestion.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestion.Location = New System.Drawing.Point(734, 35)
        Me.txtQuestion.Margin = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.txtQuestion.MaxLength = 4000
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtQuestion.Size = New System.Drawing.Size(202, 20)
        Me.txtQuestion.TabIndex = 5
        Me.txtQuestion.Tag = "txtQuestion"
        Me.txtQuestion.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblQuestion
        '
        Me.lblQuestion.Location = New System.Drawing.Point(676, 35)
        Me.lblQuestion.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(52, 20)
        Me.lblQuestion.TabIndex = 4
        Me.lblQuestion.Text = "Text"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQuestionID
        '
        Me.txtQuestionID.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuestionID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestionID.Location = New System.Drawing.Point(734, 61)
        Me.txtQuestionID.Margin = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.txtQuestionID.MaxLength = 0
        Me.txtQuestionID.Name = "txtQuestionID"
        Me.txtQuestionID.Pattern = Nothing
        Me.txtQuestionID.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtQuestionID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestionID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtQuestionID.Size = New System.Drawing.Size(74, 20)
        Me.txtQuestionID.TabIndex = 11
        Me.txtQuestionID.Tag = "txtQuestionID"
        Me.txtQuestionID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblQuestionID
        '
        Me.lblQuestionID.Location = New System.Drawing.Point(676, 62)
        Me.lblQuestionID.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblQuestionID.Name = "lblQuestionID"
        Me.lblQuestionID.Size = New System.Drawing.Size(52, 19)
        Me.lblQuestionID.TabIndex = 10
        Me.lblQuestionID.Text = "ID"
        Me.lblQuestionID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tlpBreastfeedingAmount
        '
        Me.tlpBreastfeedingAmount.ColumnCount = 2
        Me.tlpBreastfeedingAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.tlpBreastfeedingAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.tlpBreastfeedingAmount.Controls.Add(Me.cboBreastfeedingAmount2, 1, 1)
        Me.tlpBreastfeedingAmount.Controls.Add(Me.lblBreastfeedingAmount1, 0, 0)
        Me.tlpBreastfeedingAmount.Controls.Add(Me.lblBreastfeedingAmount2, 0, 1)
        Me.tlpBreastfeedingAmount.Controls.Add(Me.cboBreastfeedingAmount1, 1, 0)
        Me.tlpBreastfeedingAmount.Location = New System.Drawing.Point(3, 113)
        Me.tlpBreastfeedingAmount.Name = "tlpBreastfeedingAmount"
        Me.tlpBreastfeedingAmount.RowCount = 2
        Me.tlpBreastfeedingAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpBreastfeedingAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpBreastfeedingAmount.Size = New System.Drawing.Size(412, 62)
        Me.tlpBreastfeedingAmount.TabIndex = 13
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpCommandButtons.ColumnCount = 2
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCommandButtons.Controls.Add(Me.btnClear, 0, 1)
        Me.tlpCommandButtons.Controls.Add(Me.btnSearch, 1, 1)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(779, 111)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 3
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(160, 62)
        Me.tlpCommandButtons.TabIndex = 14
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(3, 19)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(74, 24)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "&Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(83, 19)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(74, 24)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'ctlInterviewAgencyQuestionSearch
        '
        Me.Controls.Add(Me.tlpCommandButtons)
        Me.Controls.Add(Me.tlpBreastfeedingAmount)
        Me.Controls.Add(Me.txtQuestionID)
        Me.Controls.Add(Me.lblQuestionID)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstQuestionType)
        Me.Controls.Add(Me.lblQuestionType)
        Me.Controls.Add(Me.cboAgeCategory)
        Me.Controls.Add(Me.lblAgeCategory)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.lblWICCategory)
        Me.Controls.Add(Me.ctlEndDate)
        Me.Controls.Add(Me.ctlEffectiveDate)
        Me.Name = "ctlInterviewAgencyQuestionSearch"
        Me.Size = New System.Drawing.Size(942, 179)
        Me.tlpBreastfeedingAmount.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
