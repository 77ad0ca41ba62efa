<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvAud_Invoices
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvAud_Invoices))
        Me.lblUPC = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.lblDateReceived = New System.Windows.Forms.Label()
        Me.lblWholesaler = New System.Windows.Forms.Label()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.lblUnitPrice = New System.Windows.Forms.Label()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.txtWholesaler = New System.Windows.Forms.TextBox()
        Me.uccDateReceived = New WIC.Windows.Common.CalendarControl()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.cmnuDgv = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuDgv_DeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtInvAuditId = New System.Windows.Forms.TextBox()
        Me.lblTotalPrice = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.uneQtyReceived = New System.Windows.Forms.TextBox()
        Me.grpInvoice = New System.Windows.Forms.GroupBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.grpInvoiceItem = New System.Windows.Forms.GroupBox()
        Me.lblUPCDescValue = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.uceUnitPrice = New WIC.Windows.Common.CurrencyControl()
        Me.grpInvoiceItems = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblStampNumberText = New System.Windows.Forms.Label()
        Me.lblStampNumber = New System.Windows.Forms.Label()
        Me.lblVendorIDText = New System.Windows.Forms.Label()
        Me.lblVendorID = New System.Windows.Forms.Label()
        Me.lblVendorText = New System.Windows.Forms.Label()
        Me.lblVendor = New System.Windows.Forms.Label()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuDgv.SuspendLayout()
        Me.grpInvoice.SuspendLayout()
        Me.grpInvoiceItem.SuspendLayout()
        CType(Me.uceUnitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInvoiceItems.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUPC
        '
        Me.lblUPC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPC.Location = New System.Drawing.Point(1, 22)
        Me.lblUPC.Name = "lblUPC"
        Me.lblUPC.Size = New System.Drawing.Size(91, 13)
        Me.lblUPC.TabIndex = 67
        Me.lblUPC.Text = "UPC"
        Me.lblUPC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(923, 589)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(835, 589)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(97, 19)
        Me.cboProduct.MaximumSize = New System.Drawing.Size(700, 0)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(176, 21)
        Me.cboProduct.TabIndex = 3
        Me.cboProduct.Tag = "InvAuditInvoice.Product"
        '
        'lblDateReceived
        '
        Me.lblDateReceived.AutoSize = True
        Me.lblDateReceived.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateReceived.Location = New System.Drawing.Point(718, 23)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(79, 13)
        Me.lblDateReceived.TabIndex = 28
        Me.lblDateReceived.Text = "Date Received"
        '
        'lblWholesaler
        '
        Me.lblWholesaler.AutoSize = True
        Me.lblWholesaler.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWholesaler.Location = New System.Drawing.Point(13, 22)
        Me.lblWholesaler.Name = "lblWholesaler"
        Me.lblWholesaler.Size = New System.Drawing.Size(143, 13)
        Me.lblWholesaler.TabIndex = 66
        Me.lblWholesaler.Text = "Wholesaler/Distributor Name"
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblComments.Location = New System.Drawing.Point(285, 46)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(56, 13)
        Me.lblComments.TabIndex = 32
        Me.lblComments.Text = "Comments"
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.AutoSize = True
        Me.lblUnitPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitPrice.Location = New System.Drawing.Point(41, 70)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(53, 13)
        Me.lblUnitPrice.TabIndex = 31
        Me.lblUnitPrice.Text = "Unit Price"
        '
        'lblQuantity
        '
        Me.lblQuantity.AutoSize = True
        Me.lblQuantity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuantity.Location = New System.Drawing.Point(48, 46)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(46, 13)
        Me.lblQuantity.TabIndex = 30
        Me.lblQuantity.Text = "Quantity"
        '
        'txtWholesaler
        '
        Me.txtWholesaler.Location = New System.Drawing.Point(159, 19)
        Me.txtWholesaler.MaxLength = 25
        Me.txtWholesaler.Name = "txtWholesaler"
        Me.txtWholesaler.Size = New System.Drawing.Size(547, 20)
        Me.txtWholesaler.TabIndex = 0
        Me.txtWholesaler.Tag = "InvAuditInvoice.Wholesaler"
        '
        'uccDateReceived
        '
        Me.uccDateReceived.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateReceived.DateButtons.Add(DateButton1)
        Me.uccDateReceived.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccDateReceived.Location = New System.Drawing.Point(803, 19)
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.NonAutoSizeHeight = 23
        Me.uccDateReceived.NullDateLabel = ""
        Me.uccDateReceived.Size = New System.Drawing.Size(96, 21)
        Me.uccDateReceived.TabIndex = 1
        Me.uccDateReceived.Tag = "InvAuditInvoice.DateReceived"
        Me.uccDateReceived.Value = resources.GetObject("uccDateReceived.Value")
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.Location = New System.Drawing.Point(352, 46)
        Me.txtComments.MaxLength = 200
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(343, 64)
        Me.txtComments.TabIndex = 6
        Me.txtComments.Tag = "InvAuditInvoice.Comments"
        '
        'dgv
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.ContextMenuStrip = Me.cmnuDgv
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(4, 4)
        Me.dgv.Name = "dgv"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgv.Size = New System.Drawing.Size(996, 308)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 10
        '
        'cmnuDgv
        '
        Me.cmnuDgv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuDgv_DeleteRow})
        Me.cmnuDgv.Name = "cmnuDgv"
        Me.cmnuDgv.Size = New System.Drawing.Size(134, 26)
        '
        'cmnuDgv_DeleteRow
        '
        Me.cmnuDgv_DeleteRow.Name = "cmnuDgv_DeleteRow"
        Me.cmnuDgv_DeleteRow.Size = New System.Drawing.Size(133, 22)
        Me.cmnuDgv_DeleteRow.Text = "Delete Row"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNext.Location = New System.Drawing.Point(701, 87)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = "&Next Item"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(990, 191)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(15, 20)
        Me.txtID.TabIndex = 34
        '
        'txtInvAuditId
        '
        Me.txtInvAuditId.Location = New System.Drawing.Point(967, 191)
        Me.txtInvAuditId.Name = "txtInvAuditId"
        Me.txtInvAuditId.Size = New System.Drawing.Size(17, 20)
        Me.txtInvAuditId.TabIndex = 37
        '
        'lblTotalPrice
        '
        Me.lblTotalPrice.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalPrice.Location = New System.Drawing.Point(97, 89)
        Me.lblTotalPrice.Name = "lblTotalPrice"
        Me.lblTotalPrice.Size = New System.Drawing.Size(176, 21)
        Me.lblTotalPrice.TabIndex = 6
        Me.lblTotalPrice.Tag = "InvAuditInvoice.UnitPrice"
        Me.lblTotalPrice.Text = "$0.00"
        Me.lblTotalPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(36, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Total Price"
        '
        'uneQtyReceived
        '
        Me.uneQtyReceived.Location = New System.Drawing.Point(97, 43)
        Me.uneQtyReceived.MaxLength = 4
        Me.uneQtyReceived.Name = "uneQtyReceived"
        Me.uneQtyReceived.Size = New System.Drawing.Size(98, 20)
        Me.uneQtyReceived.TabIndex = 4
        Me.uneQtyReceived.Tag = "InvAuditInvoice.uneQtyReceived"
        Me.uneQtyReceived.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpInvoice
        '
        Me.grpInvoice.Controls.Add(Me.btnClear)
        Me.grpInvoice.Controls.Add(Me.grpInvoiceItem)
        Me.grpInvoice.Controls.Add(Me.txtWholesaler)
        Me.grpInvoice.Controls.Add(Me.lblWholesaler)
        Me.grpInvoice.Controls.Add(Me.lblDateReceived)
        Me.grpInvoice.Controls.Add(Me.uccDateReceived)
        Me.grpInvoice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpInvoice.Location = New System.Drawing.Point(8, 51)
        Me.grpInvoice.Name = "grpInvoice"
        Me.grpInvoice.Size = New System.Drawing.Size(951, 191)
        Me.grpInvoice.TabIndex = 0
        Me.grpInvoice.TabStop = False
        Me.grpInvoice.Text = "Invoice"
        '
        'btnClear
        '
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(803, 147)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "&Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'grpInvoiceItem
        '
        Me.grpInvoiceItem.Controls.Add(Me.lblUPCDescValue)
        Me.grpInvoiceItem.Controls.Add(Me.Label8)
        Me.grpInvoiceItem.Controls.Add(Me.lblTotalPrice)
        Me.grpInvoiceItem.Controls.Add(Me.lblUPC)
        Me.grpInvoiceItem.Controls.Add(Me.btnNext)
        Me.grpInvoiceItem.Controls.Add(Me.Label7)
        Me.grpInvoiceItem.Controls.Add(Me.cboProduct)
        Me.grpInvoiceItem.Controls.Add(Me.uneQtyReceived)
        Me.grpInvoiceItem.Controls.Add(Me.txtComments)
        Me.grpInvoiceItem.Controls.Add(Me.lblComments)
        Me.grpInvoiceItem.Controls.Add(Me.lblQuantity)
        Me.grpInvoiceItem.Controls.Add(Me.uceUnitPrice)
        Me.grpInvoiceItem.Controls.Add(Me.lblUnitPrice)
        Me.grpInvoiceItem.Location = New System.Drawing.Point(9, 60)
        Me.grpInvoiceItem.Name = "grpInvoiceItem"
        Me.grpInvoiceItem.Size = New System.Drawing.Size(788, 125)
        Me.grpInvoiceItem.TabIndex = 3
        Me.grpInvoiceItem.TabStop = False
        Me.grpInvoiceItem.Text = "Invoice Item"
        '
        'lblUPCDescValue
        '
        Me.lblUPCDescValue.AutoSize = True
        Me.lblUPCDescValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUPCDescValue.Location = New System.Drawing.Point(349, 22)
        Me.lblUPCDescValue.Name = "lblUPCDescValue"
        Me.lblUPCDescValue.Size = New System.Drawing.Size(58, 13)
        Me.lblUPCDescValue.TabIndex = 42
        Me.lblUPCDescValue.Text = "Descripton"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(284, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Description"
        '
        'uceUnitPrice
        '
        Me.uceUnitPrice.FormatString = "$#,##0.00"
        Me.uceUnitPrice.Location = New System.Drawing.Point(97, 66)
        Me.uceUnitPrice.MaskInput = "$n,nnn.nn"
        Me.uceUnitPrice.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.uceUnitPrice.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceUnitPrice.Name = "uceUnitPrice"
        Me.uceUnitPrice.NumberOfDollarDigits = 4
        Me.uceUnitPrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceUnitPrice.Size = New System.Drawing.Size(98, 21)
        Me.uceUnitPrice.TabIndex = 5
        Me.uceUnitPrice.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceUnitPrice.Tag = "InvAuditInvoice.UnitPrice"
        '
        'grpInvoiceItems
        '
        Me.grpInvoiceItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grpInvoiceItems.Controls.Add(Me.Panel1)
        Me.grpInvoiceItems.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpInvoiceItems.Location = New System.Drawing.Point(0, 251)
        Me.grpInvoiceItems.Name = "grpInvoiceItems"
        Me.grpInvoiceItems.Size = New System.Drawing.Size(1010, 335)
        Me.grpInvoiceItems.TabIndex = 9
        Me.grpInvoiceItems.TabStop = False
        Me.grpInvoiceItems.Text = "Invoice Items"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(1004, 316)
        Me.Panel1.TabIndex = 0
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.AutoSize = True
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(95, 33)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.Size = New System.Drawing.Size(37, 13)
        Me.lblStampNumberText.TabIndex = 43
        Me.lblStampNumberText.Text = "Stamp"
        '
        'lblStampNumber
        '
        Me.lblStampNumber.AutoSize = True
        Me.lblStampNumber.Location = New System.Drawing.Point(12, 33)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(77, 13)
        Me.lblStampNumber.TabIndex = 42
        Me.lblStampNumber.Text = "Stamp Number"
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.AutoSize = True
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(212, 33)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.Size = New System.Drawing.Size(52, 13)
        Me.lblVendorIDText.TabIndex = 41
        Me.lblVendorIDText.Text = "VendorID"
        '
        'lblVendorID
        '
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(151, 33)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 40
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblVendorText
        '
        Me.lblVendorText.AutoSize = True
        Me.lblVendorText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorText.Location = New System.Drawing.Point(94, 9)
        Me.lblVendorText.Name = "lblVendorText"
        Me.lblVendorText.Size = New System.Drawing.Size(41, 13)
        Me.lblVendorText.TabIndex = 39
        Me.lblVendorText.Text = "Vendor"
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(12, 9)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(72, 13)
        Me.lblVendor.TabIndex = 38
        Me.lblVendor.Text = "Vendor Name"
        '
        'frmInvAud_Invoices
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1008, 615)
        Me.Controls.Add(Me.lblStampNumberText)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblVendorIDText)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblVendorText)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.txtInvAuditId)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.grpInvoiceItems)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpInvoice)
        Me.Controls.Add(Me.btnOK)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(798, 477)
        Me.Name = "frmInvAud_Invoices"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Tag = "InvAuditInvoice"
        Me.Text = "Inventory Audit Invoice"
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuDgv.ResumeLayout(False)
        Me.grpInvoice.ResumeLayout(False)
        Me.grpInvoice.PerformLayout()
        Me.grpInvoiceItem.ResumeLayout(False)
        Me.grpInvoiceItem.PerformLayout()
        CType(Me.uceUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInvoiceItems.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUPC As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents lblWholesaler As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents txtWholesaler As System.Windows.Forms.TextBox
    Friend WithEvents uccDateReceived As WIC.Windows.Common.CalendarControl
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents uceUnitPrice As WIC.Windows.Common.CurrencyControl
    Friend WithEvents cmnuDgv As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuDgv_DeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtInvAuditId As System.Windows.Forms.TextBox
    Friend WithEvents uneQtyReceived As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalPrice As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpInvoice As System.Windows.Forms.GroupBox
    Friend WithEvents grpInvoiceItem As System.Windows.Forms.GroupBox
    Friend WithEvents grpInvoiceItems As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblUPCDescValue As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStampNumberText As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDText As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorText As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
End Class
