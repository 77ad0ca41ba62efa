Imports WIC.Windows.Vendor
Namespace Global.WIC.Windows.Vendor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvAud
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblVisitingStaffMember = New System.Windows.Forms.Label
        Me.lblDateOfVisit = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnExportList = New System.Windows.Forms.Button
        Me.btnEnter1stList = New System.Windows.Forms.Button
        Me.btnEnterInvoice = New System.Windows.Forms.Button
        Me.btnReviewRedemption = New System.Windows.Forms.Button
        Me.btnEnter2ndList = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.btnShowUPCDetails = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblUser1 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblUser2 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.mi_ManageTrackedInventory = New System.Windows.Forms.ToolStripMenuItem
        Me.btnManageVendorInventory = New System.Windows.Forms.Button
        Me.lblStampNumberText = New System.Windows.Forms.Label
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblVendorIDText = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.lblVendorText = New System.Windows.Forms.Label
        Me.lblVendor = New System.Windows.Forms.Label
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVisitingStaffMember
        '
        Me.lblVisitingStaffMember.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVisitingStaffMember.Location = New System.Drawing.Point(37, 12)
        Me.lblVisitingStaffMember.Name = "lblVisitingStaffMember"
        Me.lblVisitingStaffMember.Size = New System.Drawing.Size(122, 23)
        Me.lblVisitingStaffMember.TabIndex = 4
        Me.lblVisitingStaffMember.Text = "Visiting Staff Member"
        Me.lblVisitingStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfVisit
        '
        Me.lblDateOfVisit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateOfVisit.Location = New System.Drawing.Point(60, 35)
        Me.lblDateOfVisit.Name = "lblDateOfVisit"
        Me.lblDateOfVisit.Size = New System.Drawing.Size(96, 23)
        Me.lblDateOfVisit.TabIndex = 6
        Me.lblDateOfVisit.Text = "Date of Visit"
        Me.lblDateOfVisit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(42, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Visiting Staff Member"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(74, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Date of Visit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExportList
        '
        Me.btnExportList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportList.Location = New System.Drawing.Point(213, 479)
        Me.btnExportList.Name = "btnExportList"
        Me.btnExportList.Size = New System.Drawing.Size(200, 23)
        Me.btnExportList.TabIndex = 6
        Me.btnExportList.Text = "E&xport Vendor Inventory to Excel"
        Me.btnExportList.UseVisualStyleBackColor = True
        '
        'btnEnter1stList
        '
        Me.btnEnter1stList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnter1stList.Location = New System.Drawing.Point(173, 67)
        Me.btnEnter1stList.Name = "btnEnter1stList"
        Me.btnEnter1stList.Size = New System.Drawing.Size(90, 23)
        Me.btnEnter1stList.TabIndex = 2
        Me.btnEnter1stList.Text = "&Initial Inventory"
        Me.btnEnter1stList.UseVisualStyleBackColor = True
        '
        'btnEnterInvoice
        '
        Me.btnEnterInvoice.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnEnterInvoice.Enabled = False
        Me.btnEnterInvoice.Location = New System.Drawing.Point(450, 111)
        Me.btnEnterInvoice.Name = "btnEnterInvoice"
        Me.btnEnterInvoice.Size = New System.Drawing.Size(88, 23)
        Me.btnEnterInvoice.TabIndex = 2
        Me.btnEnterInvoice.Text = "In&voice(s)"
        Me.btnEnterInvoice.UseVisualStyleBackColor = True
        '
        'btnReviewRedemption
        '
        Me.btnReviewRedemption.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnReviewRedemption.Enabled = False
        Me.btnReviewRedemption.Location = New System.Drawing.Point(450, 139)
        Me.btnReviewRedemption.Name = "btnReviewRedemption"
        Me.btnReviewRedemption.Size = New System.Drawing.Size(88, 23)
        Me.btnReviewRedemption.TabIndex = 3
        Me.btnReviewRedemption.Text = "&Redemptions"
        Me.btnReviewRedemption.UseVisualStyleBackColor = True
        '
        'btnEnter2ndList
        '
        Me.btnEnter2ndList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter2ndList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnter2ndList.Location = New System.Drawing.Point(181, 68)
        Me.btnEnter2ndList.Name = "btnEnter2ndList"
        Me.btnEnter2ndList.Size = New System.Drawing.Size(88, 23)
        Me.btnEnter2ndList.TabIndex = 4
        Me.btnEnter2ndList.Text = "&Final Inventory"
        Me.btnEnter2ndList.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(806, 481)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "OK"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(902, 481)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dgv
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(4, 4)
        Me.dgv.Margin = New System.Windows.Forms.Padding(6)
        Me.dgv.Name = "dgv"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.Size = New System.Drawing.Size(958, 265)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 3
        Me.dgv.Tag = "InvAudits"
        '
        'btnShowUPCDetails
        '
        Me.btnShowUPCDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowUPCDetails.Location = New System.Drawing.Point(450, 479)
        Me.btnShowUPCDetails.Name = "btnShowUPCDetails"
        Me.btnShowUPCDetails.Size = New System.Drawing.Size(108, 23)
        Me.btnShowUPCDetails.TabIndex = 7
        Me.btnShowUPCDetails.Text = "Show UPC &Details"
        Me.btnShowUPCDetails.UseVisualStyleBackColor = True
        Me.btnShowUPCDetails.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblUser1)
        Me.GroupBox1.Controls.Add(Me.lblDate1)
        Me.GroupBox1.Controls.Add(Me.lblDateOfVisit)
        Me.GroupBox1.Controls.Add(Me.lblVisitingStaffMember)
        Me.GroupBox1.Controls.Add(Me.btnEnter1stList)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(6, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 97)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "First Visit"
        '
        'lblUser1
        '
        Me.lblUser1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUser1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUser1.Location = New System.Drawing.Point(162, 12)
        Me.lblUser1.Name = "lblUser1"
        Me.lblUser1.Size = New System.Drawing.Size(239, 23)
        Me.lblUser1.TabIndex = 14
        Me.lblUser1.Text = "N/A"
        Me.lblUser1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate1
        '
        Me.lblDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDate1.Location = New System.Drawing.Point(162, 34)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(153, 23)
        Me.lblDate1.TabIndex = 13
        Me.lblDate1.Text = "N/A"
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblUser2)
        Me.GroupBox2.Controls.Add(Me.lblDate2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.btnEnter2ndList)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(570, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(407, 97)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Second Visit"
        '
        'lblUser2
        '
        Me.lblUser2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUser2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUser2.Location = New System.Drawing.Point(167, 12)
        Me.lblUser2.Name = "lblUser2"
        Me.lblUser2.Size = New System.Drawing.Size(231, 23)
        Me.lblUser2.TabIndex = 15
        Me.lblUser2.Text = "N/A"
        Me.lblUser2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate2
        '
        Me.lblDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDate2.Location = New System.Drawing.Point(167, 34)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(153, 23)
        Me.lblDate2.TabIndex = 12
        Me.lblDate2.Text = "N/A"
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(5, 181)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(972, 292)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Inventory Audit Summary"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(966, 273)
        Me.Panel1.TabIndex = 0
        '
        'mi_ManageTrackedInventory
        '
        Me.mi_ManageTrackedInventory.Name = "mi_ManageTrackedInventory"
        Me.mi_ManageTrackedInventory.Size = New System.Drawing.Size(211, 22)
        Me.mi_ManageTrackedInventory.Text = "Manage &Vendor Inventory"
        '
        'btnManageVendorInventory
        '
        Me.btnManageVendorInventory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnManageVendorInventory.Location = New System.Drawing.Point(5, 479)
        Me.btnManageVendorInventory.Name = "btnManageVendorInventory"
        Me.btnManageVendorInventory.Size = New System.Drawing.Size(174, 23)
        Me.btnManageVendorInventory.TabIndex = 10
        Me.btnManageVendorInventory.Text = "&Manage Vendor Inventory"
        Me.btnManageVendorInventory.UseVisualStyleBackColor = True
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.AutoSize = True
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(90, 51)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.Size = New System.Drawing.Size(37, 13)
        Me.lblStampNumberText.TabIndex = 23
        Me.lblStampNumberText.Text = "Stamp"
        '
        'lblStampNumber
        '
        Me.lblStampNumber.AutoSize = True
        Me.lblStampNumber.Location = New System.Drawing.Point(7, 51)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(77, 13)
        Me.lblStampNumber.TabIndex = 22
        Me.lblStampNumber.Text = "Stamp Number"
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.AutoSize = True
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(207, 51)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.Size = New System.Drawing.Size(52, 13)
        Me.lblVendorIDText.TabIndex = 21
        Me.lblVendorIDText.Text = "VendorID"
        '
        'lblVendorID
        '
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(146, 51)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 20
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblVendorText
        '
        Me.lblVendorText.AutoSize = True
        Me.lblVendorText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorText.Location = New System.Drawing.Point(90, 21)
        Me.lblVendorText.Name = "lblVendorText"
        Me.lblVendorText.Size = New System.Drawing.Size(41, 13)
        Me.lblVendorText.TabIndex = 19
        Me.lblVendorText.Text = "Vendor"
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(8, 21)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(72, 13)
        Me.lblVendor.TabIndex = 18
        Me.lblVendor.Text = "Vendor Name"
        '
        'frmInvAud
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(992, 512)
        Me.Controls.Add(Me.lblStampNumberText)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblVendorIDText)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblVendorText)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.btnManageVendorInventory)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnShowUPCDetails)
        Me.Controls.Add(Me.btnExportList)
        Me.Controls.Add(Me.btnReviewRedemption)
        Me.Controls.Add(Me.btnEnterInvoice)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(799, 375)
        Me.Name = "frmInvAud"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Tag = "InvAudit"
        Me.Text = "Inventory Audit"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVisitingStaffMember As System.Windows.Forms.Label
    Friend WithEvents lblDateOfVisit As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnExportList As System.Windows.Forms.Button
    Friend WithEvents btnEnter1stList As System.Windows.Forms.Button
    Friend WithEvents btnEnterInvoice As System.Windows.Forms.Button
    Friend WithEvents btnReviewRedemption As System.Windows.Forms.Button
    Friend WithEvents btnEnter2ndList As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnShowUPCDetails As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblUser1 As System.Windows.Forms.Label
    Friend WithEvents lblUser2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mi_ManageTrackedInventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnManageVendorInventory As System.Windows.Forms.Button
    Friend WithEvents lblStampNumberText As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDText As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorText As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
End Class
End Namespace
