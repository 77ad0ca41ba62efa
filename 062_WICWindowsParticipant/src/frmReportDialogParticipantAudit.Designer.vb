<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogParticipantAudit
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Me.lblYear = New System.Windows.Forms.Label
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.radAgency = New System.Windows.Forms.RadioButton
        Me.radClinic = New System.Windows.Forms.RadioButton
        Me.lblAgency = New System.Windows.Forms.Label
        Me.lblClinic = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lstAgency = New System.Windows.Forms.ListBox
        Me.lstClinic = New WIC.Windows.Common.ListBoxControl
        Me.grpTotalSize = New System.Windows.Forms.GroupBox
        Me.txtTotalMinCount = New WIC.Windows.Common.MaskableTextBox
        Me.txtTotalMinPercent = New WIC.Windows.Common.MaskableTextBox
        Me.radTotalCount = New System.Windows.Forms.RadioButton
        Me.radTotalPercent = New System.Windows.Forms.RadioButton
        Me.grpCategory = New System.Windows.Forms.GroupBox
        Me.txtNonbreastfeedingMinPercent = New WIC.Windows.Common.MaskableTextBox
        Me.txtBreastfeedingMinPercent = New WIC.Windows.Common.MaskableTextBox
        Me.txtPregnantMinPercent = New WIC.Windows.Common.MaskableTextBox
        Me.txtChildMinPercent = New WIC.Windows.Common.MaskableTextBox
        Me.txtInfantMinPercent = New WIC.Windows.Common.MaskableTextBox
        Me.txtNonbreastfeedingMinNumber = New WIC.Windows.Common.MaskableTextBox
        Me.txtBreastfeedingMinNumber = New WIC.Windows.Common.MaskableTextBox
        Me.txtPregnantMinNumber = New WIC.Windows.Common.MaskableTextBox
        Me.txtChildMinNumber = New WIC.Windows.Common.MaskableTextBox
        Me.txtInfantMinNumber = New WIC.Windows.Common.MaskableTextBox
        Me.lblMinNumber = New System.Windows.Forms.Label
        Me.lblMinPercent = New System.Windows.Forms.Label
        Me.cbNonbreastfeeding = New System.Windows.Forms.CheckBox
        Me.cbBreastfeeding = New System.Windows.Forms.CheckBox
        Me.cbPregnant = New System.Windows.Forms.CheckBox
        Me.cbChild = New System.Windows.Forms.CheckBox
        Me.cbInfant = New System.Windows.Forms.CheckBox
        Me.grpServicing = New System.Windows.Forms.GroupBox
        Me.ctlReptDest = New WIC.Windows.Common.ctlReportDestinationWithExcel
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportBy.SuspendLayout()
        Me.grpTotalSize.SuspendLayout()
        Me.grpCategory.SuspendLayout()
        Me.grpServicing.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(512, 22)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(132, 20)
        Me.lblYear.TabIndex = 9
        Me.lblYear.Text = "Federal Fiscal Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(650, 22)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(69, 20)
        Me.nudYear.TabIndex = 10
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.radAgency)
        Me.grpReportBy.Controls.Add(Me.radClinic)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(65, 23)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(349, 58)
        Me.grpReportBy.TabIndex = 2
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report By"
        '
        'radAgency
        '
        Me.radAgency.AutoSize = True
        Me.radAgency.Location = New System.Drawing.Point(182, 26)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.Size = New System.Drawing.Size(61, 17)
        Me.radAgency.TabIndex = 4
        Me.radAgency.TabStop = True
        Me.radAgency.Text = "Agency"
        Me.radAgency.UseVisualStyleBackColor = True
        '
        'radClinic
        '
        Me.radClinic.AutoSize = True
        Me.radClinic.Location = New System.Drawing.Point(78, 26)
        Me.radClinic.Name = "radClinic"
        Me.radClinic.Size = New System.Drawing.Size(50, 17)
        Me.radClinic.TabIndex = 3
        Me.radClinic.TabStop = True
        Me.radClinic.Text = "Clinic"
        Me.radClinic.UseVisualStyleBackColor = True
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(6, 90)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(58, 21)
        Me.lblAgency.TabIndex = 5
        Me.lblAgency.Text = "Agencies"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(10, 239)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(54, 21)
        Me.lblClinic.TabIndex = 7
        Me.lblClinic.Text = "Clinics"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(652, 421)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 61
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(736, 421)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 62
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lstAgency
        '
        Me.lstAgency.FormattingEnabled = True
        Me.lstAgency.Location = New System.Drawing.Point(65, 90)
        Me.lstAgency.Name = "lstAgency"
        Me.lstAgency.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstAgency.Size = New System.Drawing.Size(349, 134)
        Me.lstAgency.TabIndex = 6
        Me.lstAgency.Tag = "lstAgency"
        '
        'lstClinic
        '
        Me.lstClinic.FormattingEnabled = True
        Me.lstClinic.Location = New System.Drawing.Point(65, 239)
        Me.lstClinic.Name = "lstClinic"
        Me.lstClinic.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstClinic.Size = New System.Drawing.Size(349, 134)
        Me.lstClinic.TabIndex = 8
        Me.lstClinic.Tag = "lstClinic"
        '
        'grpTotalSize
        '
        Me.grpTotalSize.Controls.Add(Me.txtTotalMinCount)
        Me.grpTotalSize.Controls.Add(Me.txtTotalMinPercent)
        Me.grpTotalSize.Controls.Add(Me.radTotalCount)
        Me.grpTotalSize.Controls.Add(Me.radTotalPercent)
        Me.grpTotalSize.Location = New System.Drawing.Point(479, 56)
        Me.grpTotalSize.Name = "grpTotalSize"
        Me.grpTotalSize.Size = New System.Drawing.Size(327, 83)
        Me.grpTotalSize.TabIndex = 11
        Me.grpTotalSize.TabStop = False
        Me.grpTotalSize.Text = "Total Sample Size"
        '
        'txtTotalMinCount
        '
        Me.txtTotalMinCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalMinCount.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalMinCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalMinCount.Location = New System.Drawing.Point(203, 50)
        Me.txtTotalMinCount.MaxLength = 20
        Me.txtTotalMinCount.Name = "txtTotalMinCount"
        Me.txtTotalMinCount.Pattern = Nothing
        Me.txtTotalMinCount.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtTotalMinCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalMinCount.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtTotalMinCount.Size = New System.Drawing.Size(70, 20)
        Me.txtTotalMinCount.TabIndex = 15
        Me.txtTotalMinCount.Tag = "TotalMinCount"
        Me.txtTotalMinCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTotalMinPercent
        '
        Me.txtTotalMinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalMinPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalMinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalMinPercent.Location = New System.Drawing.Point(203, 26)
        Me.txtTotalMinPercent.MaxLength = 20
        Me.txtTotalMinPercent.Name = "txtTotalMinPercent"
        Me.txtTotalMinPercent.Pattern = Nothing
        Me.txtTotalMinPercent.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtTotalMinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalMinPercent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtTotalMinPercent.Size = New System.Drawing.Size(70, 20)
        Me.txtTotalMinPercent.TabIndex = 14
        Me.txtTotalMinPercent.Tag = "TotalMinPercent"
        Me.txtTotalMinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'radTotalCount
        '
        Me.radTotalCount.AutoSize = True
        Me.radTotalCount.Location = New System.Drawing.Point(47, 51)
        Me.radTotalCount.Name = "radTotalCount"
        Me.radTotalCount.Size = New System.Drawing.Size(132, 17)
        Me.radTotalCount.TabIndex = 13
        Me.radTotalCount.TabStop = True
        Me.radTotalCount.Text = "Number of Participants"
        Me.radTotalCount.UseVisualStyleBackColor = True
        '
        'radTotalPercent
        '
        Me.radTotalPercent.AutoSize = True
        Me.radTotalPercent.Location = New System.Drawing.Point(47, 27)
        Me.radTotalPercent.Name = "radTotalPercent"
        Me.radTotalPercent.Size = New System.Drawing.Size(132, 17)
        Me.radTotalPercent.TabIndex = 12
        Me.radTotalPercent.TabStop = True
        Me.radTotalPercent.Text = "Percent of Participants"
        Me.radTotalPercent.UseVisualStyleBackColor = True
        '
        'grpCategory
        '
        Me.grpCategory.Controls.Add(Me.txtNonbreastfeedingMinPercent)
        Me.grpCategory.Controls.Add(Me.txtBreastfeedingMinPercent)
        Me.grpCategory.Controls.Add(Me.txtPregnantMinPercent)
        Me.grpCategory.Controls.Add(Me.txtChildMinPercent)
        Me.grpCategory.Controls.Add(Me.txtInfantMinPercent)
        Me.grpCategory.Controls.Add(Me.txtNonbreastfeedingMinNumber)
        Me.grpCategory.Controls.Add(Me.txtBreastfeedingMinNumber)
        Me.grpCategory.Controls.Add(Me.txtPregnantMinNumber)
        Me.grpCategory.Controls.Add(Me.txtChildMinNumber)
        Me.grpCategory.Controls.Add(Me.txtInfantMinNumber)
        Me.grpCategory.Controls.Add(Me.lblMinNumber)
        Me.grpCategory.Controls.Add(Me.lblMinPercent)
        Me.grpCategory.Controls.Add(Me.cbNonbreastfeeding)
        Me.grpCategory.Controls.Add(Me.cbBreastfeeding)
        Me.grpCategory.Controls.Add(Me.cbPregnant)
        Me.grpCategory.Controls.Add(Me.cbChild)
        Me.grpCategory.Controls.Add(Me.cbInfant)
        Me.grpCategory.Location = New System.Drawing.Point(479, 145)
        Me.grpCategory.Name = "grpCategory"
        Me.grpCategory.Size = New System.Drawing.Size(327, 167)
        Me.grpCategory.TabIndex = 16
        Me.grpCategory.TabStop = False
        Me.grpCategory.Tag = "WicCategories"
        Me.grpCategory.Text = "WIC Categories"
        '
        'txtNonbreastfeedingMinPercent
        '
        Me.txtNonbreastfeedingMinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtNonbreastfeedingMinPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNonbreastfeedingMinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNonbreastfeedingMinPercent.Location = New System.Drawing.Point(167, 135)
        Me.txtNonbreastfeedingMinPercent.MaxLength = 20
        Me.txtNonbreastfeedingMinPercent.Name = "txtNonbreastfeedingMinPercent"
        Me.txtNonbreastfeedingMinPercent.Pattern = Nothing
        Me.txtNonbreastfeedingMinPercent.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtNonbreastfeedingMinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNonbreastfeedingMinPercent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtNonbreastfeedingMinPercent.Size = New System.Drawing.Size(47, 20)
        Me.txtNonbreastfeedingMinPercent.TabIndex = 32
        Me.txtNonbreastfeedingMinPercent.Tag = "NonbreastfeedingMinPercent"
        Me.txtNonbreastfeedingMinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtBreastfeedingMinPercent
        '
        Me.txtBreastfeedingMinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtBreastfeedingMinPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBreastfeedingMinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBreastfeedingMinPercent.Location = New System.Drawing.Point(167, 111)
        Me.txtBreastfeedingMinPercent.MaxLength = 20
        Me.txtBreastfeedingMinPercent.Name = "txtBreastfeedingMinPercent"
        Me.txtBreastfeedingMinPercent.Pattern = Nothing
        Me.txtBreastfeedingMinPercent.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtBreastfeedingMinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBreastfeedingMinPercent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtBreastfeedingMinPercent.Size = New System.Drawing.Size(47, 20)
        Me.txtBreastfeedingMinPercent.TabIndex = 29
        Me.txtBreastfeedingMinPercent.Tag = "BreastfeedingMinPercent"
        Me.txtBreastfeedingMinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPregnantMinPercent
        '
        Me.txtPregnantMinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtPregnantMinPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPregnantMinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPregnantMinPercent.Location = New System.Drawing.Point(167, 85)
        Me.txtPregnantMinPercent.MaxLength = 20
        Me.txtPregnantMinPercent.Name = "txtPregnantMinPercent"
        Me.txtPregnantMinPercent.Pattern = Nothing
        Me.txtPregnantMinPercent.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtPregnantMinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPregnantMinPercent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPregnantMinPercent.Size = New System.Drawing.Size(47, 20)
        Me.txtPregnantMinPercent.TabIndex = 26
        Me.txtPregnantMinPercent.Tag = "PregnantMinPercent"
        Me.txtPregnantMinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtChildMinPercent
        '
        Me.txtChildMinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtChildMinPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChildMinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChildMinPercent.Location = New System.Drawing.Point(167, 59)
        Me.txtChildMinPercent.MaxLength = 20
        Me.txtChildMinPercent.Name = "txtChildMinPercent"
        Me.txtChildMinPercent.Pattern = Nothing
        Me.txtChildMinPercent.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtChildMinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChildMinPercent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtChildMinPercent.Size = New System.Drawing.Size(47, 20)
        Me.txtChildMinPercent.TabIndex = 23
        Me.txtChildMinPercent.Tag = "ChildMinPercent"
        Me.txtChildMinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtInfantMinPercent
        '
        Me.txtInfantMinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtInfantMinPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInfantMinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInfantMinPercent.Location = New System.Drawing.Point(167, 34)
        Me.txtInfantMinPercent.MaxLength = 20
        Me.txtInfantMinPercent.Name = "txtInfantMinPercent"
        Me.txtInfantMinPercent.Pattern = Nothing
        Me.txtInfantMinPercent.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtInfantMinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInfantMinPercent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtInfantMinPercent.Size = New System.Drawing.Size(46, 20)
        Me.txtInfantMinPercent.TabIndex = 20
        Me.txtInfantMinPercent.Tag = "InfantMinPercent"
        Me.txtInfantMinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNonbreastfeedingMinNumber
        '
        Me.txtNonbreastfeedingMinNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtNonbreastfeedingMinNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNonbreastfeedingMinNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNonbreastfeedingMinNumber.Location = New System.Drawing.Point(235, 135)
        Me.txtNonbreastfeedingMinNumber.MaxLength = 20
        Me.txtNonbreastfeedingMinNumber.Name = "txtNonbreastfeedingMinNumber"
        Me.txtNonbreastfeedingMinNumber.Pattern = Nothing
        Me.txtNonbreastfeedingMinNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtNonbreastfeedingMinNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNonbreastfeedingMinNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtNonbreastfeedingMinNumber.Size = New System.Drawing.Size(70, 20)
        Me.txtNonbreastfeedingMinNumber.TabIndex = 33
        Me.txtNonbreastfeedingMinNumber.Tag = "NonbreastfeedingMinNumber"
        Me.txtNonbreastfeedingMinNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtBreastfeedingMinNumber
        '
        Me.txtBreastfeedingMinNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtBreastfeedingMinNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBreastfeedingMinNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBreastfeedingMinNumber.Location = New System.Drawing.Point(235, 111)
        Me.txtBreastfeedingMinNumber.MaxLength = 20
        Me.txtBreastfeedingMinNumber.Name = "txtBreastfeedingMinNumber"
        Me.txtBreastfeedingMinNumber.Pattern = Nothing
        Me.txtBreastfeedingMinNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtBreastfeedingMinNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBreastfeedingMinNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtBreastfeedingMinNumber.Size = New System.Drawing.Size(70, 20)
        Me.txtBreastfeedingMinNumber.TabIndex = 30
        Me.txtBreastfeedingMinNumber.Tag = "BreastfeedingMinNumber"
        Me.txtBreastfeedingMinNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPregnantMinNumber
        '
        Me.txtPregnantMinNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtPregnantMinNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPregnantMinNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPregnantMinNumber.Location = New System.Drawing.Point(235, 85)
        Me.txtPregnantMinNumber.MaxLength = 20
        Me.txtPregnantMinNumber.Name = "txtPregnantMinNumber"
        Me.txtPregnantMinNumber.Pattern = Nothing
        Me.txtPregnantMinNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtPregnantMinNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPregnantMinNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPregnantMinNumber.Size = New System.Drawing.Size(70, 20)
        Me.txtPregnantMinNumber.TabIndex = 27
        Me.txtPregnantMinNumber.Tag = "PregnantMinNumber"
        Me.txtPregnantMinNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtChildMinNumber
        '
        Me.txtChildMinNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtChildMinNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChildMinNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChildMinNumber.Location = New System.Drawing.Point(235, 59)
        Me.txtChildMinNumber.MaxLength = 20
        Me.txtChildMinNumber.Name = "txtChildMinNumber"
        Me.txtChildMinNumber.Pattern = Nothing
        Me.txtChildMinNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtChildMinNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChildMinNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtChildMinNumber.Size = New System.Drawing.Size(70, 20)
        Me.txtChildMinNumber.TabIndex = 24
        Me.txtChildMinNumber.Tag = "ChildMinNumber"
        Me.txtChildMinNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtInfantMinNumber
        '
        Me.txtInfantMinNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtInfantMinNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInfantMinNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInfantMinNumber.Location = New System.Drawing.Point(234, 35)
        Me.txtInfantMinNumber.MaxLength = 20
        Me.txtInfantMinNumber.Name = "txtInfantMinNumber"
        Me.txtInfantMinNumber.Pattern = Nothing
        Me.txtInfantMinNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtInfantMinNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInfantMinNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtInfantMinNumber.Size = New System.Drawing.Size(71, 20)
        Me.txtInfantMinNumber.TabIndex = 21
        Me.txtInfantMinNumber.Tag = "InfantMinNumber"
        Me.txtInfantMinNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblMinNumber
        '
        Me.lblMinNumber.AutoSize = True
        Me.lblMinNumber.Location = New System.Drawing.Point(236, 18)
        Me.lblMinNumber.Name = "lblMinNumber"
        Me.lblMinNumber.Size = New System.Drawing.Size(67, 13)
        Me.lblMinNumber.TabIndex = 18
        Me.lblMinNumber.Text = "Min. Number"
        '
        'lblMinPercent
        '
        Me.lblMinPercent.AutoSize = True
        Me.lblMinPercent.Location = New System.Drawing.Point(155, 18)
        Me.lblMinPercent.Name = "lblMinPercent"
        Me.lblMinPercent.Size = New System.Drawing.Size(67, 13)
        Me.lblMinPercent.TabIndex = 17
        Me.lblMinPercent.Text = "Min. Percent"
        '
        'cbNonbreastfeeding
        '
        Me.cbNonbreastfeeding.AutoSize = True
        Me.cbNonbreastfeeding.Location = New System.Drawing.Point(16, 137)
        Me.cbNonbreastfeeding.Name = "cbNonbreastfeeding"
        Me.cbNonbreastfeeding.Size = New System.Drawing.Size(113, 17)
        Me.cbNonbreastfeeding.TabIndex = 31
        Me.cbNonbreastfeeding.Tag = "Nonbreasteeding"
        Me.cbNonbreastfeeding.Text = "Non-breastfeeding"
        Me.cbNonbreastfeeding.UseVisualStyleBackColor = True
        '
        'cbBreastfeeding
        '
        Me.cbBreastfeeding.AutoSize = True
        Me.cbBreastfeeding.Location = New System.Drawing.Point(16, 114)
        Me.cbBreastfeeding.Name = "cbBreastfeeding"
        Me.cbBreastfeeding.Size = New System.Drawing.Size(91, 17)
        Me.cbBreastfeeding.TabIndex = 28
        Me.cbBreastfeeding.Tag = "Breastfeeding"
        Me.cbBreastfeeding.Text = "Breastfeeding"
        Me.cbBreastfeeding.UseVisualStyleBackColor = True
        '
        'cbPregnant
        '
        Me.cbPregnant.AutoSize = True
        Me.cbPregnant.Location = New System.Drawing.Point(16, 88)
        Me.cbPregnant.Name = "cbPregnant"
        Me.cbPregnant.Size = New System.Drawing.Size(69, 17)
        Me.cbPregnant.TabIndex = 25
        Me.cbPregnant.Tag = "Pregnant"
        Me.cbPregnant.Text = "Pregnant"
        Me.cbPregnant.UseVisualStyleBackColor = True
        '
        'cbChild
        '
        Me.cbChild.AutoSize = True
        Me.cbChild.Location = New System.Drawing.Point(16, 62)
        Me.cbChild.Name = "cbChild"
        Me.cbChild.Size = New System.Drawing.Size(49, 17)
        Me.cbChild.TabIndex = 22
        Me.cbChild.Tag = "Child"
        Me.cbChild.Text = "Child"
        Me.cbChild.UseVisualStyleBackColor = True
        '
        'cbInfant
        '
        Me.cbInfant.AutoSize = True
        Me.cbInfant.Location = New System.Drawing.Point(16, 36)
        Me.cbInfant.Name = "cbInfant"
        Me.cbInfant.Size = New System.Drawing.Size(53, 17)
        Me.cbInfant.TabIndex = 19
        Me.cbInfant.Tag = "Infant"
        Me.cbInfant.Text = "Infant"
        Me.cbInfant.UseVisualStyleBackColor = True
        '
        'grpServicing
        '
        Me.grpServicing.Controls.Add(Me.lstClinic)
        Me.grpServicing.Controls.Add(Me.lstAgency)
        Me.grpServicing.Controls.Add(Me.lblClinic)
        Me.grpServicing.Controls.Add(Me.lblAgency)
        Me.grpServicing.Controls.Add(Me.grpReportBy)
        Me.grpServicing.Location = New System.Drawing.Point(12, 10)
        Me.grpServicing.Name = "grpServicing"
        Me.grpServicing.Size = New System.Drawing.Size(446, 401)
        Me.grpServicing.TabIndex = 1
        Me.grpServicing.TabStop = False
        Me.grpServicing.Text = "Servicing Entities"
        '
        'ctlReptDest
        '
        Me.ctlReptDest.Location = New System.Drawing.Point(479, 318)
        Me.ctlReptDest.Name = "ctlReptDest"
        Me.ctlReptDest.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.ctlReptDest.Size = New System.Drawing.Size(327, 93)
        Me.ctlReptDest.TabIndex = 51
        '
        'frmReportDialogParticipantAudit
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(827, 456)
        Me.Controls.Add(Me.grpCategory)
        Me.Controls.Add(Me.grpTotalSize)
        Me.Controls.Add(Me.ctlReptDest)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.grpServicing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogParticipantAudit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Participants for Chart Audit Report"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportBy.ResumeLayout(False)
        Me.grpReportBy.PerformLayout()
        Me.grpTotalSize.ResumeLayout(False)
        Me.grpTotalSize.PerformLayout()
        Me.grpCategory.ResumeLayout(False)
        Me.grpCategory.PerformLayout()
        Me.grpServicing.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents radAgency As System.Windows.Forms.RadioButton
    Friend WithEvents radClinic As System.Windows.Forms.RadioButton
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ctlReptDest As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lstAgency As System.Windows.Forms.ListBox
    Friend WithEvents grpTotalSize As System.Windows.Forms.GroupBox
    Friend WithEvents radTotalCount As System.Windows.Forms.RadioButton
    Friend WithEvents radTotalPercent As System.Windows.Forms.RadioButton
    Friend WithEvents grpCategory As System.Windows.Forms.GroupBox
    Friend WithEvents cbBreastfeeding As System.Windows.Forms.CheckBox
    Friend WithEvents cbPregnant As System.Windows.Forms.CheckBox
    Friend WithEvents cbChild As System.Windows.Forms.CheckBox
    Friend WithEvents cbInfant As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinPercent As System.Windows.Forms.Label
    Friend WithEvents cbNonbreastfeeding As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinNumber As System.Windows.Forms.Label
    Friend WithEvents grpServicing As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalMinPercent As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtTotalMinCount As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtNonbreastfeedingMinNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtBreastfeedingMinNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtPregnantMinNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtChildMinNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtInfantMinNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtNonbreastfeedingMinPercent As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtBreastfeedingMinPercent As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtPregnantMinPercent As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtChildMinPercent As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtInfantMinPercent As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lstClinic As WIC.Windows.Common.ListBoxControl
End Class
