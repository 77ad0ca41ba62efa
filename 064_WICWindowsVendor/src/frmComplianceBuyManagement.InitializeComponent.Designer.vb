Partial Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim InfragisticsAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblAgency = New System.Windows.Forms.Label()
        Me.cboAgency = New System.Windows.Forms.ComboBox()
        Me.cboClinic = New System.Windows.Forms.ComboBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.dgvCheck1 = New WIC.Windows.Common.EditableDataGridView()
        Me.colCheck1Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck1Items = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colCheck1Items.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell()
        Me.colCheck1Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.lblFDTU = New System.Windows.Forms.Label()
        Me.cboInvestigator = New System.Windows.Forms.ComboBox()
        Me.btnInvestigator = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpIssuanceFrequency = New WIC.Windows.Common.GroupBoxControl()
        Me.rb3Month = New System.Windows.Forms.RadioButton()
        Me.rb1Month = New System.Windows.Forms.RadioButton()
        Me.rb2Month = New System.Windows.Forms.RadioButton()
        Me.lblLDTU = New System.Windows.Forms.Label()
        Me.pnlLoading = New System.Windows.Forms.Panel()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.grpBenefitPeriod = New WIC.Windows.Common.GroupBoxControl()
        Me.uccFDTU = New WIC.Windows.Common.CalendarControl()
        Me.dgvCheck2 = New WIC.Windows.Common.EditableDataGridView()
        Me.colCheck2Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck2Items = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colCheck2Items.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell()
        Me.colCheck2Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.dgvCheck3 = New WIC.Windows.Common.EditableDataGridView()
        Me.colCheck3Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck3Items = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colCheck3Items.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell()
        Me.colCheck3Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnPackage = New System.Windows.Forms.Button()
        Me.cboPackage = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpParticipant = New WIC.Windows.Common.GroupBoxControl()
        Me.cboParticipant = New System.Windows.Forms.ComboBox()
        Me.btnParticipant = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStateWICID = New System.Windows.Forms.Label()
        Me.grpInvestigator = New WIC.Windows.Common.GroupBoxControl()
        Me.grpPackage = New WIC.Windows.Common.GroupBoxControl()
        Me.grpFoodInstruments = New WIC.Windows.Common.GroupBoxControl()
        Me.tlpBenefitSet = New System.Windows.Forms.TableLayoutPanel()
        Me.grpBenefit1 = New WIC.Windows.Common.GroupBoxControl()
        Me.lblBenefitNumber1 = New System.Windows.Forms.Label()
        Me.grpBenefit2 = New WIC.Windows.Common.GroupBoxControl()
        Me.grpBenefit3 = New WIC.Windows.Common.GroupBoxControl()
        Me.btnVoid = New System.Windows.Forms.Button()
        Me.lblBenefitNumber2 = New System.Windows.Forms.Label()
        Me.lblBenefitNumber3 = New System.Windows.Forms.Label()
        CType(Me.dgvCheck1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIssuanceFrequency.SuspendLayout()
        Me.pnlLoading.SuspendLayout()
        Me.grpBenefitPeriod.SuspendLayout()
        CType(Me.uccFDTU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCheck2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCheck3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParticipant.SuspendLayout()
        Me.grpInvestigator.SuspendLayout()
        Me.grpPackage.SuspendLayout()
        Me.grpFoodInstruments.SuspendLayout()
        Me.tlpBenefitSet.SuspendLayout()
        Me.grpBenefit1.SuspendLayout()
        Me.grpBenefit2.SuspendLayout()
        Me.grpBenefit3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAgency
        '
        Me.lblAgency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgency.Location = New System.Drawing.Point(12, 93)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(52, 25)
        Me.lblAgency.TabIndex = 1
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(70, 96)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(177, 21)
        Me.cboAgency.TabIndex = 2
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(70, 123)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(177, 21)
        Me.cboClinic.TabIndex = 4
        '
        'lblClinic
        '
        Me.lblClinic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClinic.Location = New System.Drawing.Point(12, 120)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(52, 25)
        Me.lblClinic.TabIndex = 3
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvCheck1
        '
        Me.dgvCheck1.AllowUserToDeleteRows = False
        Me.dgvCheck1.AllowUserToResizeColumns = True
        Me.dgvCheck1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCheck1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCheck1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCheck1Quantity, Me.colCheck1Items, Me.colCheck1Delete})
        Me.dgvCheck1.EditColor = System.Drawing.SystemColors.Window
        Me.dgvCheck1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvCheck1.Location = New System.Drawing.Point(6, 17)
        Me.dgvCheck1.Name = "dgvCheck1"
        Me.dgvCheck1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCheck1.Size = New System.Drawing.Size(499, 107)
        Me.dgvCheck1.TabIndex = 0
        Me.dgvCheck1.Tag = "dgvCheck1"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck1Quantity.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCheck1Quantity.HeaderText = "Quantity"
        Me.colCheck1Quantity.Name = "colCheck1Quantity"
        Me.colCheck1Quantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck1Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCheck1Quantity.Width = 65
        '
        'colCheck1Items
        '
        Me.colCheck1Items.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck1Items.DefaultCellStyle = DataGridViewCellStyle2
        Me.colCheck1Items.HeaderText = "Food Distribution Item"
        Me.colCheck1Items.Name = "colCheck1Items"
        Me.colCheck1Items.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colCheck1Delete
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck1Delete.DefaultCellStyle = DataGridViewCellStyle3
        Me.colCheck1Delete.HeaderText = ""
        Me.colCheck1Delete.Name = "colCheck1Delete"
        Me.colCheck1Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck1Delete.Text = "Delete"
        Me.colCheck1Delete.UseColumnTextForButtonValue = True
        Me.colCheck1Delete.Width = 50
        '
        'lblFDTU
        '
        Me.lblFDTU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFDTU.Location = New System.Drawing.Point(6, 16)
        Me.lblFDTU.Name = "lblFDTU"
        Me.lblFDTU.Size = New System.Drawing.Size(39, 25)
        Me.lblFDTU.TabIndex = 0
        Me.lblFDTU.Text = "FDTU"
        Me.lblFDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboInvestigator
        '
        Me.cboInvestigator.DisplayMember = "Name"
        Me.cboInvestigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvestigator.FormattingEnabled = True
        Me.cboInvestigator.Location = New System.Drawing.Point(6, 19)
        Me.cboInvestigator.Name = "cboInvestigator"
        Me.cboInvestigator.Size = New System.Drawing.Size(204, 21)
        Me.cboInvestigator.TabIndex = 13
        Me.cboInvestigator.ValueMember = "ComplianceBuyInvestigatorID"
        '
        'btnInvestigator
        '
        Me.btnInvestigator.Location = New System.Drawing.Point(216, 17)
        Me.btnInvestigator.Name = "btnInvestigator"
        Me.btnInvestigator.Size = New System.Drawing.Size(25, 22)
        Me.btnInvestigator.TabIndex = 14
        Me.btnInvestigator.Text = "..."
        Me.btnInvestigator.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(639, 450)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 21
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(720, 450)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 25)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "LDTU"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpIssuanceFrequency
        '
        Me.grpIssuanceFrequency.Controls.Add(Me.rb3Month)
        Me.grpIssuanceFrequency.Controls.Add(Me.rb1Month)
        Me.grpIssuanceFrequency.Controls.Add(Me.rb2Month)
        Me.grpIssuanceFrequency.Location = New System.Drawing.Point(12, 240)
        Me.grpIssuanceFrequency.Name = "grpIssuanceFrequency"
        Me.grpIssuanceFrequency.Size = New System.Drawing.Size(194, 79)
        Me.grpIssuanceFrequency.TabIndex = 6
        Me.grpIssuanceFrequency.TabStop = False
        Me.grpIssuanceFrequency.Text = "Issuance Frequency"
        '
        'rb3Month
        '
        Me.rb3Month.AutoSize = True
        Me.rb3Month.Location = New System.Drawing.Point(11, 55)
        Me.rb3Month.Name = "rb3Month"
        Me.rb3Month.Size = New System.Drawing.Size(76, 17)
        Me.rb3Month.TabIndex = 2
        Me.rb3Month.Text = "Tri-monthly"
        Me.rb3Month.UseVisualStyleBackColor = True
        '
        'rb1Month
        '
        Me.rb1Month.AutoSize = True
        Me.rb1Month.Location = New System.Drawing.Point(11, 19)
        Me.rb1Month.Name = "rb1Month"
        Me.rb1Month.Size = New System.Drawing.Size(62, 17)
        Me.rb1Month.TabIndex = 0
        Me.rb1Month.Text = "Monthly"
        Me.rb1Month.UseVisualStyleBackColor = True
        '
        'rb2Month
        '
        Me.rb2Month.AutoSize = True
        Me.rb2Month.Location = New System.Drawing.Point(11, 37)
        Me.rb2Month.Name = "rb2Month"
        Me.rb2Month.Size = New System.Drawing.Size(73, 17)
        Me.rb2Month.TabIndex = 1
        Me.rb2Month.Text = "Bi-monthly"
        Me.rb2Month.UseVisualStyleBackColor = True
        '
        'lblLDTU
        '
        Me.lblLDTU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLDTU.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLDTU.Location = New System.Drawing.Point(51, 43)
        Me.lblLDTU.Name = "lblLDTU"
        Me.lblLDTU.Size = New System.Drawing.Size(69, 25)
        Me.lblLDTU.TabIndex = 3
        Me.lblLDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlLoading
        '
        Me.pnlLoading.Controls.Add(Me.lblLoading)
        Me.pnlLoading.ForeColor = System.Drawing.SystemColors.Highlight
        Me.pnlLoading.Location = New System.Drawing.Point(228, 128)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(386, 213)
        Me.pnlLoading.TabIndex = 29
        '
        'lblLoading
        '
        Me.lblLoading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoading.Location = New System.Drawing.Point(132, 53)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(198, 112)
        Me.lblLoading.TabIndex = 0
        Me.lblLoading.Text = "Loading"
        Me.lblLoading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpBenefitPeriod
        '
        Me.grpBenefitPeriod.Controls.Add(Me.uccFDTU)
        Me.grpBenefitPeriod.Controls.Add(Me.lblFDTU)
        Me.grpBenefitPeriod.Controls.Add(Me.Label8)
        Me.grpBenefitPeriod.Controls.Add(Me.lblLDTU)
        Me.grpBenefitPeriod.Location = New System.Drawing.Point(12, 163)
        Me.grpBenefitPeriod.Name = "grpBenefitPeriod"
        Me.grpBenefitPeriod.Size = New System.Drawing.Size(194, 70)
        Me.grpBenefitPeriod.TabIndex = 5
        Me.grpBenefitPeriod.TabStop = False
        Me.grpBenefitPeriod.Text = "Benefit Period"
        '
        'uccFDTU
        '
        InfragisticsAppearance1.ForeColor = System.Drawing.SystemColors.WindowText
        InfragisticsAppearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccFDTU.Appearance = InfragisticsAppearance1
        Me.uccFDTU.BackColor = System.Drawing.SystemColors.Window
        Me.uccFDTU.DateButtons.Add(DateButton1)
        Me.uccFDTU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFDTU.Location = New System.Drawing.Point(51, 16)
        Me.uccFDTU.MonthScrollChange = 1
        Me.uccFDTU.Name = "uccFDTU"
        Me.uccFDTU.NonAutoSizeHeight = 21
        Me.uccFDTU.NullDateLabel = ""
        Me.uccFDTU.Size = New System.Drawing.Size(121, 21)
        Me.uccFDTU.TabIndex = 1
        Me.uccFDTU.Value = ""
        Me.uccFDTU.YearScrollChange = 1
        '
        'dgvCheck2
        '
        Me.dgvCheck2.AllowUserToDeleteRows = False
        Me.dgvCheck2.AllowUserToResizeColumns = True
        Me.dgvCheck2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCheck2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCheck2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCheck2Quantity, Me.colCheck2Items, Me.colCheck2Delete})
        Me.dgvCheck2.EditColor = System.Drawing.SystemColors.Window
        Me.dgvCheck2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvCheck2.Location = New System.Drawing.Point(6, 19)
        Me.dgvCheck2.Name = "dgvCheck2"
        Me.dgvCheck2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCheck2.Size = New System.Drawing.Size(499, 105)
        Me.dgvCheck2.TabIndex = 1
        Me.dgvCheck2.Tag = "dgvCheck2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck2Quantity.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCheck2Quantity.HeaderText = "Quantity"
        Me.colCheck2Quantity.Name = "colCheck2Quantity"
        Me.colCheck2Quantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck2Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCheck2Quantity.Width = 65
        '
        'colCheck2Items
        '
        Me.colCheck2Items.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck2Items.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCheck2Items.HeaderText = "Food Distribution Item"
        Me.colCheck2Items.Name = "colCheck2Items"
        Me.colCheck2Items.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colCheck2Delete
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck2Delete.DefaultCellStyle = DataGridViewCellStyle6
        Me.colCheck2Delete.HeaderText = ""
        Me.colCheck2Delete.Name = "colCheck2Delete"
        Me.colCheck2Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck2Delete.Text = "Delete"
        Me.colCheck2Delete.UseColumnTextForButtonValue = True
        Me.colCheck2Delete.Width = 50
        '
        'dgvCheck3
        '
        Me.dgvCheck3.AllowUserToDeleteRows = False
        Me.dgvCheck3.AllowUserToResizeColumns = True
        Me.dgvCheck3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCheck3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCheck3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCheck3Quantity, Me.colCheck3Items, Me.colCheck3Delete})
        Me.dgvCheck3.EditColor = System.Drawing.SystemColors.Window
        Me.dgvCheck3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvCheck3.Location = New System.Drawing.Point(6, 16)
        Me.dgvCheck3.Name = "dgvCheck3"
        Me.dgvCheck3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCheck3.Size = New System.Drawing.Size(499, 112)
        Me.dgvCheck3.TabIndex = 2
        Me.dgvCheck3.Tag = "dgvCheck3"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck3Quantity.DefaultCellStyle = DataGridViewCellStyle7
        Me.colCheck3Quantity.HeaderText = "Quantity"
        Me.colCheck3Quantity.Name = "colCheck3Quantity"
        Me.colCheck3Quantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck3Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCheck3Quantity.Width = 65
        '
        'colCheck3Items
        '
        Me.colCheck3Items.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck3Items.DefaultCellStyle = DataGridViewCellStyle8
        Me.colCheck3Items.HeaderText = "Food Distribution Item"
        Me.colCheck3Items.Name = "colCheck3Items"
        Me.colCheck3Items.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colCheck3Delete
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.colCheck3Delete.DefaultCellStyle = DataGridViewCellStyle9
        Me.colCheck3Delete.HeaderText = ""
        Me.colCheck3Delete.Name = "colCheck3Delete"
        Me.colCheck3Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck3Delete.Text = "Delete"
        Me.colCheck3Delete.UseColumnTextForButtonValue = True
        Me.colCheck3Delete.Width = 50
        '
        'btnPackage
        '
        Me.btnPackage.Location = New System.Drawing.Point(216, 17)
        Me.btnPackage.Name = "btnPackage"
        Me.btnPackage.Size = New System.Drawing.Size(25, 22)
        Me.btnPackage.TabIndex = 17
        Me.btnPackage.Text = "..."
        Me.btnPackage.UseVisualStyleBackColor = True
        '
        'cboPackage
        '
        Me.cboPackage.DisplayMember = "Name"
        Me.cboPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPackage.Location = New System.Drawing.Point(6, 19)
        Me.cboPackage.Name = "cboPackage"
        Me.cboPackage.Size = New System.Drawing.Size(204, 21)
        Me.cboPackage.TabIndex = 16
        Me.cboPackage.ValueMember = "PackageID"
        '
        'grpParticipant
        '
        Me.grpParticipant.Controls.Add(Me.cboParticipant)
        Me.grpParticipant.Controls.Add(Me.btnParticipant)
        Me.grpParticipant.Controls.Add(Me.Label4)
        Me.grpParticipant.Controls.Add(Me.lblStateWICID)
        Me.grpParticipant.Location = New System.Drawing.Point(12, 8)
        Me.grpParticipant.Name = "grpParticipant"
        Me.grpParticipant.Size = New System.Drawing.Size(248, 75)
        Me.grpParticipant.TabIndex = 0
        Me.grpParticipant.TabStop = False
        Me.grpParticipant.Text = "Compliance Participant"
        '
        'cboParticipant
        '
        Me.cboParticipant.DisplayMember = "Name"
        Me.cboParticipant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParticipant.FormattingEnabled = True
        Me.cboParticipant.Location = New System.Drawing.Point(6, 19)
        Me.cboParticipant.Name = "cboParticipant"
        Me.cboParticipant.Size = New System.Drawing.Size(204, 21)
        Me.cboParticipant.TabIndex = 0
        Me.cboParticipant.ValueMember = "StateWicID"
        '
        'btnParticipant
        '
        Me.btnParticipant.Location = New System.Drawing.Point(216, 17)
        Me.btnParticipant.Name = "btnParticipant"
        Me.btnParticipant.Size = New System.Drawing.Size(25, 22)
        Me.btnParticipant.TabIndex = 1
        Me.btnParticipant.Text = "..."
        Me.btnParticipant.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 25)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "ID"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWICID
        '
        Me.lblStateWICID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateWICID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWICID.Location = New System.Drawing.Point(40, 43)
        Me.lblStateWICID.Name = "lblStateWICID"
        Me.lblStateWICID.Size = New System.Drawing.Size(82, 25)
        Me.lblStateWICID.TabIndex = 3
        Me.lblStateWICID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpInvestigator
        '
        Me.grpInvestigator.Controls.Add(Me.cboInvestigator)
        Me.grpInvestigator.Controls.Add(Me.btnInvestigator)
        Me.grpInvestigator.Location = New System.Drawing.Point(12, 329)
        Me.grpInvestigator.Name = "grpInvestigator"
        Me.grpInvestigator.Size = New System.Drawing.Size(248, 53)
        Me.grpInvestigator.TabIndex = 7
        Me.grpInvestigator.TabStop = False
        Me.grpInvestigator.Text = "Compliance Investigator"
        '
        'grpPackage
        '
        Me.grpPackage.Controls.Add(Me.cboPackage)
        Me.grpPackage.Controls.Add(Me.btnPackage)
        Me.grpPackage.Location = New System.Drawing.Point(12, 389)
        Me.grpPackage.Name = "grpPackage"
        Me.grpPackage.Size = New System.Drawing.Size(248, 53)
        Me.grpPackage.TabIndex = 8
        Me.grpPackage.TabStop = False
        Me.grpPackage.Text = "Package"
        '
        'grpFoodInstruments
        '
        Me.grpFoodInstruments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFoodInstruments.Controls.Add(Me.tlpBenefitSet)
        Me.grpFoodInstruments.Location = New System.Drawing.Point(266, 8)
        Me.grpFoodInstruments.Name = "grpFoodInstruments"
        Me.grpFoodInstruments.Size = New System.Drawing.Size(529, 434)
        Me.grpFoodInstruments.TabIndex = 9
        Me.grpFoodInstruments.TabStop = False
        Me.grpFoodInstruments.Text = "Benefit Set"
        '
        'tlpBenefitSet
        '
        Me.tlpBenefitSet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpBenefitSet.ColumnCount = 1
        Me.tlpBenefitSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBenefitSet.Controls.Add(Me.grpBenefit1, 0, 0)
        Me.tlpBenefitSet.Controls.Add(Me.grpBenefit3, 0, 2)
        Me.tlpBenefitSet.Controls.Add(Me.grpBenefit2, 0, 1)
        Me.tlpBenefitSet.Location = New System.Drawing.Point(6, 17)
        Me.tlpBenefitSet.Name = "tlpBenefitSet"
        Me.tlpBenefitSet.RowCount = 3
        Me.tlpBenefitSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpBenefitSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpBenefitSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.tlpBenefitSet.Size = New System.Drawing.Size(517, 411)
        Me.tlpBenefitSet.TabIndex = 30
        '
        'grpBenefit1
        '
        Me.grpBenefit1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBenefit1.Controls.Add(Me.lblBenefitNumber1)
        Me.grpBenefit1.Controls.Add(Me.dgvCheck1)
        Me.grpBenefit1.Location = New System.Drawing.Point(3, 3)
        Me.grpBenefit1.Name = "grpBenefit1"
        Me.grpBenefit1.Size = New System.Drawing.Size(511, 130)
        Me.grpBenefit1.TabIndex = 0
        Me.grpBenefit1.TabStop = False
        Me.grpBenefit1.Text = "Benefit 1"
        '
        'lblBenefitNumber1
        '
        Me.lblBenefitNumber1.AutoSize = True
        Me.lblBenefitNumber1.Location = New System.Drawing.Point(63, -1)
        Me.lblBenefitNumber1.Name = "lblBenefitNumber1"
        Me.lblBenefitNumber1.Size = New System.Drawing.Size(0, 13)
        '
        'grpBenefit2
        '
        Me.grpBenefit2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBenefit2.Controls.Add(Me.lblBenefitNumber2)
        Me.grpBenefit2.Controls.Add(Me.dgvCheck2)
        Me.grpBenefit2.Location = New System.Drawing.Point(3, 139)
        Me.grpBenefit2.Name = "grpBenefit2"
        Me.grpBenefit2.Size = New System.Drawing.Size(511, 130)
        Me.grpBenefit2.TabIndex = 1
        Me.grpBenefit2.TabStop = False
        Me.grpBenefit2.Text = "Benefit 2"
        '
        'grpBenefit3
        '
        Me.grpBenefit3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBenefit3.Controls.Add(Me.lblBenefitNumber3)
        Me.grpBenefit3.Controls.Add(Me.dgvCheck3)
        Me.grpBenefit3.Location = New System.Drawing.Point(3, 275)
        Me.grpBenefit3.Name = "grpBenefit3"
        Me.grpBenefit3.Padding = New System.Windows.Forms.Padding(0)
        Me.grpBenefit3.Size = New System.Drawing.Size(511, 133)
        Me.grpBenefit3.TabIndex = 2
        Me.grpBenefit3.TabStop = False
        Me.grpBenefit3.Text = "Benefit 3"
        '
        'btnVoid
        '
        Me.btnVoid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVoid.Enabled = False
        Me.btnVoid.Location = New System.Drawing.Point(558, 450)
        Me.btnVoid.Name = "btnVoid"
        Me.btnVoid.Size = New System.Drawing.Size(75, 23)
        Me.btnVoid.TabIndex = 30
        Me.btnVoid.Text = "&Void"
        Me.btnVoid.UseVisualStyleBackColor = True
        '
        'lblBenefitNumber2
        '
        Me.lblBenefitNumber2.AutoSize = True
        Me.lblBenefitNumber2.Location = New System.Drawing.Point(63, -1)
        Me.lblBenefitNumber2.Name = "lblBenefitNumber2"
        Me.lblBenefitNumber2.Size = New System.Drawing.Size(0, 13)
        '
        'lblBenefitNumber3
        '
        Me.lblBenefitNumber3.AutoSize = True
        Me.lblBenefitNumber3.Location = New System.Drawing.Point(63, -1)
        Me.lblBenefitNumber3.Name = "lblBenefitNumber3"
        Me.lblBenefitNumber3.Size = New System.Drawing.Size(0, 13)
        '
        'frmComplianceBuyManagement
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(807, 483)
        Me.Controls.Add(Me.btnVoid)
        Me.Controls.Add(Me.grpFoodInstruments)
        Me.Controls.Add(Me.grpPackage)
        Me.Controls.Add(Me.grpInvestigator)
        Me.Controls.Add(Me.grpParticipant)
        Me.Controls.Add(Me.grpBenefitPeriod)
        Me.Controls.Add(Me.grpIssuanceFrequency)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.pnlLoading)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(815, 510)
        Me.Name = "frmComplianceBuyManagement"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Compliance Buy Benefits"
        CType(Me.dgvCheck1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIssuanceFrequency.ResumeLayout(False)
        Me.grpIssuanceFrequency.PerformLayout()
        Me.pnlLoading.ResumeLayout(False)
        Me.grpBenefitPeriod.ResumeLayout(False)
        Me.grpBenefitPeriod.PerformLayout()
        CType(Me.uccFDTU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCheck2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCheck3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParticipant.ResumeLayout(False)
        Me.grpInvestigator.ResumeLayout(False)
        Me.grpPackage.ResumeLayout(False)
        Me.grpFoodInstruments.ResumeLayout(False)
        Me.tlpBenefitSet.ResumeLayout(False)
        Me.grpBenefit1.ResumeLayout(False)
        Me.grpBenefit1.PerformLayout()
        Me.grpBenefit2.ResumeLayout(False)
        Me.grpBenefit2.PerformLayout()
        Me.grpBenefit3.ResumeLayout(False)
        Me.grpBenefit3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
