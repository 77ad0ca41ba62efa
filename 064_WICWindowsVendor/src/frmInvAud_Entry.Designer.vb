Partial Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnScanDocument As System.Windows.Forms.Button
    Friend WithEvents btnImportExcel As System.Windows.Forms.Button
    Friend WithEvents btnImportFromDevice As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFIs As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDeliveries As System.Windows.Forms.TextBox
    Friend WithEvents txtDeposits As System.Windows.Forms.TextBox
    Friend WithEvents pnlFields As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStampNumberText As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDText As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorText As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents cboVisitingStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents lblVisitingStaffMember As System.Windows.Forms.Label
    Friend WithEvents lblDateOfVisit As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvAud_Entry))
        Me.uccDateOfAudit = New WIC.Windows.Common.CalendarControl()
        Me.cboVisitingStaffMember = New System.Windows.Forms.ComboBox()
        Me.lblVisitingStaffMember = New System.Windows.Forms.Label()
        Me.lblDateOfVisit = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnScanDocument = New System.Windows.Forms.Button()
        Me.btnImportExcel = New System.Windows.Forms.Button()
        Me.btnImportFromDevice = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvFIs = New System.Windows.Forms.DataGridView()
        Me.uccLastDepositDate = New WIC.Windows.Common.CalendarControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDeliveries = New System.Windows.Forms.TextBox()
        Me.txtDeposits = New System.Windows.Forms.TextBox()
        Me.pnlFields = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblStampNumberText = New System.Windows.Forms.Label()
        Me.lblStampNumber = New System.Windows.Forms.Label()
        Me.lblVendorIDText = New System.Windows.Forms.Label()
        Me.lblVendorID = New System.Windows.Forms.Label()
        Me.lblVendorText = New System.Windows.Forms.Label()
        Me.lblVendor = New System.Windows.Forms.Label()
        CType(Me.uccDateOfAudit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvFIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccLastDepositDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFields.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'uccDateOfAudit
        '
        Me.uccDateOfAudit.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfAudit.DateButtons.Add(DateButton1)
        Me.uccDateOfAudit.Format = "MM/dd/yyyy"
        Me.uccDateOfAudit.Location = New System.Drawing.Point(125, 29)
        Me.uccDateOfAudit.Name = "uccDateOfAudit"
        Me.uccDateOfAudit.NonAutoSizeHeight = 23
        Me.uccDateOfAudit.NullDateLabel = ""
        Me.uccDateOfAudit.Size = New System.Drawing.Size(108, 21)
        Me.uccDateOfAudit.TabIndex = 1
        Me.uccDateOfAudit.Tag = "Date of Visit"
        Me.uccDateOfAudit.Value = resources.GetObject("uccDateOfAudit.Value")
        '
        'cboVisitingStaffMember
        '
        Me.cboVisitingStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVisitingStaffMember.Location = New System.Drawing.Point(125, 2)
        Me.cboVisitingStaffMember.Name = "cboVisitingStaffMember"
        Me.cboVisitingStaffMember.Size = New System.Drawing.Size(208, 21)
        Me.cboVisitingStaffMember.TabIndex = 0
        Me.cboVisitingStaffMember.Tag = "InvAudit.userid"
        '
        'lblVisitingStaffMember
        '
        Me.lblVisitingStaffMember.Location = New System.Drawing.Point(5, 2)
        Me.lblVisitingStaffMember.Name = "lblVisitingStaffMember"
        Me.lblVisitingStaffMember.Size = New System.Drawing.Size(112, 23)
        Me.lblVisitingStaffMember.TabIndex = 4
        Me.lblVisitingStaffMember.Text = "Visiting Staff Member"
        Me.lblVisitingStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfVisit
        '
        Me.lblDateOfVisit.Location = New System.Drawing.Point(5, 25)
        Me.lblDateOfVisit.Name = "lblDateOfVisit"
        Me.lblDateOfVisit.Size = New System.Drawing.Size(112, 23)
        Me.lblDateOfVisit.TabIndex = 6
        Me.lblDateOfVisit.Text = "Date of Visit"
        Me.lblDateOfVisit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgv
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(995, 283)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 20
        Me.dgv.Tag = "InvAuditEntries"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(855, 571)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 41
        Me.btnSave.Text = "OK"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(937, 571)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnScanDocument
        '
        Me.btnScanDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScanDocument.Location = New System.Drawing.Point(6, 571)
        Me.btnScanDocument.Name = "btnScanDocument"
        Me.btnScanDocument.Size = New System.Drawing.Size(150, 23)
        Me.btnScanDocument.TabIndex = 40
        Me.btnScanDocument.Text = "Attach Audit &Documents"
        Me.btnScanDocument.UseVisualStyleBackColor = True
        '
        'btnImportExcel
        '
        Me.btnImportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImportExcel.Location = New System.Drawing.Point(4, 317)
        Me.btnImportExcel.Name = "btnImportExcel"
        Me.btnImportExcel.Size = New System.Drawing.Size(105, 23)
        Me.btnImportExcel.TabIndex = 30
        Me.btnImportExcel.Text = "Import from E&xcel"
        Me.btnImportExcel.UseVisualStyleBackColor = True
        '
        'btnImportFromDevice
        '
        Me.btnImportFromDevice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportFromDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImportFromDevice.Location = New System.Drawing.Point(116, 317)
        Me.btnImportFromDevice.Name = "btnImportFromDevice"
        Me.btnImportFromDevice.Size = New System.Drawing.Size(112, 23)
        Me.btnImportFromDevice.TabIndex = 31
        Me.btnImportFromDevice.Text = "Import from De&vice"
        Me.btnImportFromDevice.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(773, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 135)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Redeemed Benefits on Hand"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvFIs)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(3, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel2.Size = New System.Drawing.Size(232, 116)
        Me.Panel2.TabIndex = 0
        '
        'dgvFIs
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFIs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFIs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFIs.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFIs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFIs.Location = New System.Drawing.Point(4, 4)
        Me.dgvFIs.Name = "dgvFIs"
        Me.dgvFIs.Size = New System.Drawing.Size(224, 108)
        Me.dgvFIs.StandardTab = True
        Me.dgvFIs.TabIndex = 10
        Me.dgvFIs.Tag = "InvAuditFIs"
        '
        'uccLastDepositDate
        '
        Me.uccLastDepositDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccLastDepositDate.DateButtons.Add(DateButton2)
        Me.uccLastDepositDate.Format = "MM/dd/yyyy"
        Me.uccLastDepositDate.Location = New System.Drawing.Point(125, 111)
        Me.uccLastDepositDate.Name = "uccLastDepositDate"
        Me.uccLastDepositDate.NonAutoSizeHeight = 23
        Me.uccLastDepositDate.NullDateLabel = ""
        Me.uccLastDepositDate.Size = New System.Drawing.Size(96, 21)
        Me.uccLastDepositDate.TabIndex = 4
        Me.uccLastDepositDate.Tag = "Last Deposit Date"
        Me.uccLastDepositDate.Value = resources.GetObject("uccLastDepositDate.Value")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(1, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 23)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Last Deposit Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-26, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 36)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Delivery Schedule"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-25, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 23)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Deposit Frequency"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDeliveries
        '
        Me.txtDeliveries.Location = New System.Drawing.Point(125, 59)
        Me.txtDeliveries.MaxLength = 100
        Me.txtDeliveries.Name = "txtDeliveries"
        Me.txtDeliveries.Size = New System.Drawing.Size(341, 20)
        Me.txtDeliveries.TabIndex = 2
        Me.txtDeliveries.Tag = "InvAudit.Deliveries"
        '
        'txtDeposits
        '
        Me.txtDeposits.Location = New System.Drawing.Point(125, 85)
        Me.txtDeposits.MaxLength = 100
        Me.txtDeposits.Name = "txtDeposits"
        Me.txtDeposits.Size = New System.Drawing.Size(341, 20)
        Me.txtDeposits.TabIndex = 3
        Me.txtDeposits.Tag = "InvAudit.Deposits"
        '
        'pnlFields
        '
        Me.pnlFields.Controls.Add(Me.lblVisitingStaffMember)
        Me.pnlFields.Controls.Add(Me.txtDeposits)
        Me.pnlFields.Controls.Add(Me.lblDateOfVisit)
        Me.pnlFields.Controls.Add(Me.txtDeliveries)
        Me.pnlFields.Controls.Add(Me.cboVisitingStaffMember)
        Me.pnlFields.Controls.Add(Me.Label3)
        Me.pnlFields.Controls.Add(Me.uccDateOfAudit)
        Me.pnlFields.Controls.Add(Me.Label2)
        Me.pnlFields.Controls.Add(Me.Label1)
        Me.pnlFields.Controls.Add(Me.uccLastDepositDate)
        Me.pnlFields.Location = New System.Drawing.Point(1, 68)
        Me.pnlFields.Name = "pnlFields"
        Me.pnlFields.Size = New System.Drawing.Size(484, 134)
        Me.pnlFields.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.btnImportExcel)
        Me.GroupBox2.Controls.Add(Me.btnImportFromDevice)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(6, 211)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1009, 354)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vendor Inventory"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(8, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 283)
        Me.Panel1.TabIndex = 6
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.AutoSize = True
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(119, 44)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.Size = New System.Drawing.Size(37, 13)
        Me.lblStampNumberText.TabIndex = 48
        Me.lblStampNumberText.Text = "Stamp"
        '
        'lblStampNumber
        '
        Me.lblStampNumber.AutoSize = True
        Me.lblStampNumber.Location = New System.Drawing.Point(36, 44)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(77, 13)
        Me.lblStampNumber.TabIndex = 47
        Me.lblStampNumber.Text = "Stamp Number"
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.AutoSize = True
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(236, 44)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.Size = New System.Drawing.Size(52, 13)
        Me.lblVendorIDText.TabIndex = 46
        Me.lblVendorIDText.Text = "VendorID"
        '
        'lblVendorID
        '
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(175, 44)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 45
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblVendorText
        '
        Me.lblVendorText.AutoSize = True
        Me.lblVendorText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorText.Location = New System.Drawing.Point(119, 14)
        Me.lblVendorText.Name = "lblVendorText"
        Me.lblVendorText.Size = New System.Drawing.Size(41, 13)
        Me.lblVendorText.TabIndex = 44
        Me.lblVendorText.Text = "Vendor"
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(41, 14)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(72, 13)
        Me.lblVendor.TabIndex = 43
        Me.lblVendor.Text = "Vendor Name"
        '
        'frmInvAud_Entry
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1017, 600)
        Me.Controls.Add(Me.lblStampNumberText)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblVendorIDText)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblVendorText)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnScanDocument)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvAud_Entry"
        Me.Tag = "InvAuditEntry"
        Me.Text = "Inventory Audit Entry"
        CType(Me.uccDateOfAudit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvFIs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccLastDepositDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFields.ResumeLayout(False)
        Me.pnlFields.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
