<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlQuestionOptions
    Inherits WIC.Windows.Common.BaseUserControl

    Private WithEvents lblQuestionType As WIC.Windows.Common.LabelControl
    Private WithEvents cboQuestionType As WIC.Windows.Common.ComboBoxControl
    Private WithEvents lblWICCategory As WIC.Windows.Common.LabelControl
    Private WithEvents cboWicStatus As WIC.Windows.Common.ComboBoxControl
    Private WithEvents lblAgeCategory As WIC.Windows.Common.LabelControl
    Private WithEvents cboAgeCategory As WIC.Windows.Common.ComboBoxControl
    Private WithEvents lblAmountBreastfeeding As WIC.Windows.Common.LabelControl
    Private WithEvents cboAmountBreastfeeding As WIC.Windows.Common.ComboBoxControl
    Private WithEvents lblAmountBreastfeeding2 As WIC.Windows.Common.LabelControl
    Private WithEvents cboAmountBreastfeeding2 As WIC.Windows.Common.ComboBoxControl
    Private WithEvents chkRequireAnswer As WIC.Windows.Common.CheckBoxControl
    Private WithEvents lblEffectiveDate As WIC.Windows.Common.LabelControl
    Private WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Private WithEvents lblEndDate As WIC.Windows.Common.LabelControl
    Private WithEvents uccEffectiveDate As WIC.Windows.Common.CalendarControl
    Private WithEvents tlpQuestionType As WIC.Windows.Common.TableLayoutPanelControl
    Private WithEvents tlpWicCategory As WIC.Windows.Common.TableLayoutPanelControl
    Private WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl

    '''<summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Vert1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Vert2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.cboAmountBreastfeeding2 = New WIC.Windows.Common.ComboBoxControl
        Me.tlpWicCategory = New WIC.Windows.Common.TableLayoutPanelControl
        Me.cboWicStatus = New WIC.Windows.Common.ComboBoxControl
        Me.cboAmountBreastfeeding = New WIC.Windows.Common.ComboBoxControl
        Me.lblQuestionType = New WIC.Windows.Common.LabelControl
        Me.cboAgeCategory = New WIC.Windows.Common.ComboBoxControl
        Me.lblWICCategory = New WIC.Windows.Common.LabelControl
        Me.lblAgeCategory = New WIC.Windows.Common.LabelControl
        Me.lblAmountBreastfeeding2 = New WIC.Windows.Common.LabelControl
        Me.chkRequireAnswer = New WIC.Windows.Common.CheckBoxControl
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl
        Me.uccEffectiveDate = New WIC.Windows.Common.CalendarControl
        Me.tlpQuestionType = New WIC.Windows.Common.TableLayoutPanelControl
        Me.cboQuestionType = New WIC.Windows.Common.ComboBoxControl
        Me.lblAmountBreastfeeding = New WIC.Windows.Common.LabelControl
        Me.lblEffectiveDate = New WIC.Windows.Common.LabelControl
        Me.lblEndDate = New WIC.Windows.Common.LabelControl
        Me.tlpLayout.SuspendLayout()
        Me.tlpWicCategory.SuspendLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpQuestionType.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 2
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.cboAmountBreastfeeding2, 1, 4)
        Me.tlpLayout.Controls.Add(Me.tlpWicCategory, 1, 1)
        Me.tlpLayout.Controls.Add(Me.cboAmountBreastfeeding, 1, 3)
        Me.tlpLayout.Controls.Add(Me.lblQuestionType, 0, 0)
        Me.tlpLayout.Controls.Add(Me.cboAgeCategory, 1, 2)
        Me.tlpLayout.Controls.Add(Me.lblWICCategory, 0, 1)
        Me.tlpLayout.Controls.Add(Me.lblAgeCategory, 0, 2)
        Me.tlpLayout.Controls.Add(Me.lblAmountBreastfeeding2, 0, 4)
        Me.tlpLayout.Controls.Add(Me.chkRequireAnswer, 1, 5)
        Me.tlpLayout.Controls.Add(Me.uccEndDate, 1, 7)
        Me.tlpLayout.Controls.Add(Me.uccEffectiveDate, 1, 6)
        Me.tlpLayout.Controls.Add(Me.tlpQuestionType, 1, 0)
        Me.tlpLayout.Controls.Add(Me.lblAmountBreastfeeding, 0, 3)
        Me.tlpLayout.Controls.Add(Me.lblEffectiveDate, 0, 6)
        Me.tlpLayout.Controls.Add(Me.lblEndDate, 0, 7)
        Me.tlpLayout.Location = New System.Drawing.Point(0, 0)
        Me.tlpLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 9
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(369, 254)
        Me.tlpLayout.TabIndex = 0
        '
        'cboAmountBreastfeeding2
        '
        Me.cboAmountBreastfeeding2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAmountBreastfeeding2.Location = New System.Drawing.Point(139, 111)
        Me.cboAmountBreastfeeding2.Name = "cboAmountBreastfeeding2"
        Me.cboAmountBreastfeeding2.Size = New System.Drawing.Size(227, 21)
        Me.cboAmountBreastfeeding2.TabIndex = 9
        Me.cboAmountBreastfeeding2.Tag = "cboBreastfeedingAmount2"
        '
        'tlpWicCategory
        '
        Me.tlpWicCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpWicCategory.ColumnCount = 2
        Me.tlpWicCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpWicCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlpWicCategory.Controls.Add(Me.cboWicStatus, 0, 0)
        Me.tlpWicCategory.Location = New System.Drawing.Point(136, 27)
        Me.tlpWicCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpWicCategory.Name = "tlpWicCategory"
        Me.tlpWicCategory.RowCount = 1
        Me.tlpWicCategory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpWicCategory.Size = New System.Drawing.Size(233, 27)
        Me.tlpWicCategory.TabIndex = 3
        '
        'cboWicStatus
        '
        Me.cboWicStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboWicStatus.Location = New System.Drawing.Point(3, 3)
        Me.cboWicStatus.MaximumSize = New System.Drawing.Size(127, 0)
        Me.cboWicStatus.Name = "cboWicStatus"
        Me.cboWicStatus.Size = New System.Drawing.Size(127, 21)
        Me.cboWicStatus.TabIndex = 0
        Me.cboWicStatus.Tag = "cboWICCategory"
        '
        'cboAmountBreastfeeding
        '
        Me.cboAmountBreastfeeding.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAmountBreastfeeding.Location = New System.Drawing.Point(139, 84)
        Me.cboAmountBreastfeeding.Name = "cboAmountBreastfeeding"
        Me.cboAmountBreastfeeding.Size = New System.Drawing.Size(227, 21)
        Me.cboAmountBreastfeeding.TabIndex = 7
        Me.cboAmountBreastfeeding.Tag = "cbBreastFeedingAmount1"
        '
        'lblQuestionType
        '
        Me.lblQuestionType.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQuestionType.Location = New System.Drawing.Point(3, 5)
        Me.lblQuestionType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblQuestionType.Name = "lblQuestionType"
        Me.lblQuestionType.Size = New System.Drawing.Size(130, 19)
        Me.lblQuestionType.TabIndex = 0
        Me.lblQuestionType.Text = "Question Type"
        Me.lblQuestionType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgeCategory
        '
        Me.cboAgeCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAgeCategory.Location = New System.Drawing.Point(139, 57)
        Me.cboAgeCategory.Name = "cboAgeCategory"
        Me.cboAgeCategory.Size = New System.Drawing.Size(227, 21)
        Me.cboAgeCategory.TabIndex = 5
        Me.cboAgeCategory.Tag = "cboAgeCategory"
        '
        'lblWICCategory
        '
        Me.lblWICCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWICCategory.Location = New System.Drawing.Point(3, 32)
        Me.lblWICCategory.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblWICCategory.Name = "lblWICCategory"
        Me.lblWICCategory.Size = New System.Drawing.Size(130, 19)
        Me.lblWICCategory.TabIndex = 2
        Me.lblWICCategory.Text = "WIC Category"
        Me.lblWICCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAgeCategory
        '
        Me.lblAgeCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAgeCategory.Location = New System.Drawing.Point(3, 59)
        Me.lblAgeCategory.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblAgeCategory.Name = "lblAgeCategory"
        Me.lblAgeCategory.Size = New System.Drawing.Size(130, 19)
        Me.lblAgeCategory.TabIndex = 4
        Me.lblAgeCategory.Text = "Age Category"
        Me.lblAgeCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmountBreastfeeding2
        '
        Me.lblAmountBreastfeeding2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmountBreastfeeding2.Location = New System.Drawing.Point(3, 113)
        Me.lblAmountBreastfeeding2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblAmountBreastfeeding2.Name = "lblAmountBreastfeeding2"
        Me.lblAmountBreastfeeding2.Size = New System.Drawing.Size(130, 19)
        Me.lblAmountBreastfeeding2.TabIndex = 8
        Me.lblAmountBreastfeeding2.Text = "2nd BF Amount"
        Me.lblAmountBreastfeeding2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRequireAnswer
        '
        Me.chkRequireAnswer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRequireAnswer.Location = New System.Drawing.Point(139, 138)
        Me.chkRequireAnswer.Name = "chkRequireAnswer"
        Me.chkRequireAnswer.Size = New System.Drawing.Size(227, 20)
        Me.chkRequireAnswer.TabIndex = 11
        Me.chkRequireAnswer.Tag = "chkRequireAnswer"
        Me.chkRequireAnswer.Text = "An Answer Is Required"
        '
        'uccEndDate
        '
        Me.uccEndDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(Vert1)
        Me.uccEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEndDate.Location = New System.Drawing.Point(139, 205)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 20
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(100, 21)
        Me.uccEndDate.TabIndex = 15
        Me.uccEndDate.Tag = "uccInactiveDate"
        Me.uccEndDate.Value = New Date(2012, 6, 15, 0, 0, 0, 0)
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(Vert2)
        Me.uccEffectiveDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEffectiveDate.Location = New System.Drawing.Point(139, 178)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 20
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(100, 21)
        Me.uccEffectiveDate.TabIndex = 13
        Me.uccEffectiveDate.Tag = "uccActiveDate"
        Me.uccEffectiveDate.Value = New Date(2012, 6, 15, 0, 0, 0, 0)
        '
        'tlpQuestionType
        '
        Me.tlpQuestionType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpQuestionType.ColumnCount = 2
        Me.tlpQuestionType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpQuestionType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlpQuestionType.Controls.Add(Me.cboQuestionType, 0, 0)
        Me.tlpQuestionType.Location = New System.Drawing.Point(136, 0)
        Me.tlpQuestionType.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpQuestionType.Name = "tlpQuestionType"
        Me.tlpQuestionType.RowCount = 1
        Me.tlpQuestionType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpQuestionType.Size = New System.Drawing.Size(233, 27)
        Me.tlpQuestionType.TabIndex = 1
        '
        'cboQuestionType
        '
        Me.cboQuestionType.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboQuestionType.Location = New System.Drawing.Point(3, 3)
        Me.cboQuestionType.MaximumSize = New System.Drawing.Size(127, 0)
        Me.cboQuestionType.Name = "cboQuestionType"
        Me.cboQuestionType.Size = New System.Drawing.Size(127, 21)
        Me.cboQuestionType.TabIndex = 0
        Me.cboQuestionType.Tag = "cboQuestionType"
        '
        'lblAmountBreastfeeding
        '
        Me.lblAmountBreastfeeding.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmountBreastfeeding.Location = New System.Drawing.Point(3, 86)
        Me.lblAmountBreastfeeding.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblAmountBreastfeeding.Name = "lblAmountBreastfeeding"
        Me.lblAmountBreastfeeding.Size = New System.Drawing.Size(130, 19)
        Me.lblAmountBreastfeeding.TabIndex = 6
        Me.lblAmountBreastfeeding.Text = "Breastfeeding Amount"
        Me.lblAmountBreastfeeding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEffectiveDate.Location = New System.Drawing.Point(3, 180)
        Me.lblEffectiveDate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(130, 19)
        Me.lblEffectiveDate.TabIndex = 14
        Me.lblEffectiveDate.Text = "Active Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndDate
        '
        Me.lblEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDate.Location = New System.Drawing.Point(3, 207)
        Me.lblEndDate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(130, 19)
        Me.lblEndDate.TabIndex = 12
        Me.lblEndDate.Text = "Inactive Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlQuestionOptions
        '
        Me.Controls.Add(Me.tlpLayout)
        Me.Name = "ctlQuestionOptions"
        Me.Size = New System.Drawing.Size(369, 254)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpLayout.PerformLayout()
        Me.tlpWicCategory.ResumeLayout(False)
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpQuestionType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
