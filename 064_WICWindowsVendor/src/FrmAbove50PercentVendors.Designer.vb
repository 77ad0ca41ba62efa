<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbove50PercentVendors
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvRegularVendors = New System.Windows.Forms.DataGridView()
        Me.dgvAbove50PercentVendors = New System.Windows.Forms.DataGridView()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbRegularVendors = New System.Windows.Forms.GroupBox()
        Me.gbFilter = New System.Windows.Forms.GroupBox()
        Me.txtZIP = New WIC.Windows.Common.ZipControl()
        Me.txtStampNbr = New WIC.Windows.Common.MaskableTextBox()
        Me.lblStampNbr = New System.Windows.Forms.Label()
        Me.chkAbove50PercentWicSales = New System.Windows.Forms.CheckBox()
        Me.cboCorporateParent = New System.Windows.Forms.ComboBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.cboPeerGroup = New System.Windows.Forms.ComboBox()
        Me.cboCounty = New System.Windows.Forms.ComboBox()
        Me.cboStoreType = New System.Windows.Forms.ComboBox()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblPeerGroup = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.cboCity = New System.Windows.Forms.ComboBox()
        Me.lblStoreType = New System.Windows.Forms.Label()
        Me.lblVendorID = New System.Windows.Forms.Label()
        Me.lblCorporateParent = New System.Windows.Forms.Label()
        Me.txtVendorID = New WIC.Windows.Common.MaskableTextBox()
        Me.gbAbove50PercentVendors = New System.Windows.Forms.GroupBox()
        Me.lblAbove50PercentIndicator = New System.Windows.Forms.Label()
        Me.lblAbove50PercentIndicatorColor = New System.Windows.Forms.Label()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblCurrentStep = New System.Windows.Forms.Label()
        Me.bwVendorDataWorker = New System.ComponentModel.BackgroundWorker()
        Me.bwRegularVendorsWorker = New System.ComponentModel.BackgroundWorker()
        Me.bwAbove50PercentVendorsWorker = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.dgvRegularVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAbove50PercentVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRegularVendors.SuspendLayout()
        Me.gbFilter.SuspendLayout()
        Me.gbAbove50PercentVendors.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvRegularVendors
        '
        Me.dgvRegularVendors.AllowUserToAddRows = False
        Me.dgvRegularVendors.AllowUserToDeleteRows = False
        Me.dgvRegularVendors.AllowUserToOrderColumns = True
        Me.dgvRegularVendors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRegularVendors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvRegularVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvRegularVendors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegularVendors.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRegularVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegularVendors.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRegularVendors.Location = New System.Drawing.Point(6, 143)
        Me.dgvRegularVendors.MultiSelect = False
        Me.dgvRegularVendors.Name = "dgvRegularVendors"
        Me.dgvRegularVendors.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegularVendors.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRegularVendors.RowHeadersVisible = False
        Me.dgvRegularVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRegularVendors.Size = New System.Drawing.Size(956, 161)
        Me.dgvRegularVendors.TabIndex = 1
        '
        'dgvAbove50PercentVendors
        '
        Me.dgvAbove50PercentVendors.AllowUserToAddRows = False
        Me.dgvAbove50PercentVendors.AllowUserToDeleteRows = False
        Me.dgvAbove50PercentVendors.AllowUserToOrderColumns = True
        Me.dgvAbove50PercentVendors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAbove50PercentVendors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAbove50PercentVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvAbove50PercentVendors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAbove50PercentVendors.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAbove50PercentVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAbove50PercentVendors.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAbove50PercentVendors.Location = New System.Drawing.Point(6, 48)
        Me.dgvAbove50PercentVendors.MultiSelect = False
        Me.dgvAbove50PercentVendors.Name = "dgvAbove50PercentVendors"
        Me.dgvAbove50PercentVendors.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAbove50PercentVendors.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAbove50PercentVendors.RowHeadersVisible = False
        Me.dgvAbove50PercentVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAbove50PercentVendors.Size = New System.Drawing.Size(974, 178)
        Me.dgvAbove50PercentVendors.TabIndex = 2
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(500, 3)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 30)
        Me.btnRemove.TabIndex = 12
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Enabled = False
        Me.btnAdd.Location = New System.Drawing.Point(399, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 30)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(827, 273)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Enabled = False
        Me.btnCancel.Location = New System.Drawing.Point(908, 273)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbRegularVendors
        '
        Me.gbRegularVendors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRegularVendors.BackColor = System.Drawing.SystemColors.Control
        Me.gbRegularVendors.Controls.Add(Me.gbFilter)
        Me.gbRegularVendors.Controls.Add(Me.dgvRegularVendors)
        Me.gbRegularVendors.Enabled = False
        Me.gbRegularVendors.Location = New System.Drawing.Point(9, 12)
        Me.gbRegularVendors.Name = "gbRegularVendors"
        Me.gbRegularVendors.Size = New System.Drawing.Size(968, 310)
        Me.gbRegularVendors.TabIndex = 0
        Me.gbRegularVendors.TabStop = False
        Me.gbRegularVendors.Text = "Vendors Available for Selection"
        '
        'gbFilter
        '
        Me.gbFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFilter.Controls.Add(Me.txtZIP)
        Me.gbFilter.Controls.Add(Me.txtStampNbr)
        Me.gbFilter.Controls.Add(Me.lblStampNbr)
        Me.gbFilter.Controls.Add(Me.chkAbove50PercentWicSales)
        Me.gbFilter.Controls.Add(Me.cboCorporateParent)
        Me.gbFilter.Controls.Add(Me.lblCounty)
        Me.gbFilter.Controls.Add(Me.cboPeerGroup)
        Me.gbFilter.Controls.Add(Me.cboCounty)
        Me.gbFilter.Controls.Add(Me.cboStoreType)
        Me.gbFilter.Controls.Add(Me.lblVendor)
        Me.gbFilter.Controls.Add(Me.lblZip)
        Me.gbFilter.Controls.Add(Me.lblPeerGroup)
        Me.gbFilter.Controls.Add(Me.lblCity)
        Me.gbFilter.Controls.Add(Me.txtVendor)
        Me.gbFilter.Controls.Add(Me.cboCity)
        Me.gbFilter.Controls.Add(Me.lblStoreType)
        Me.gbFilter.Controls.Add(Me.lblVendorID)
        Me.gbFilter.Controls.Add(Me.lblCorporateParent)
        Me.gbFilter.Controls.Add(Me.txtVendorID)
        Me.gbFilter.Location = New System.Drawing.Point(6, 19)
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.Size = New System.Drawing.Size(957, 118)
        Me.gbFilter.TabIndex = 0
        Me.gbFilter.TabStop = False
        Me.gbFilter.Text = "Filter Criteria"
        '
        'txtZIP
        '
        Me.txtZIP.Location = New System.Drawing.Point(812, 67)
        Me.txtZIP.Mask = "99999-9999"
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(72, 20)
        Me.txtZIP.TabIndex = 9
        Me.txtZIP.Tag = "ZIP"
        Me.txtZIP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtStampNbr
        '
        Me.txtStampNbr.BackColor = System.Drawing.SystemColors.Window
        Me.txtStampNbr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStampNbr.Location = New System.Drawing.Point(93, 41)
        Me.txtStampNbr.Name = "txtStampNbr"
        Me.txtStampNbr.Pattern = Nothing
        Me.txtStampNbr.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtStampNbr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStampNbr.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtStampNbr.Size = New System.Drawing.Size(75, 20)
        Me.txtStampNbr.TabIndex = 5
        Me.txtStampNbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblStampNbr
        '
        Me.lblStampNbr.Location = New System.Drawing.Point(6, 45)
        Me.lblStampNbr.Name = "lblStampNbr"
        Me.lblStampNbr.Size = New System.Drawing.Size(81, 13)
        Me.lblStampNbr.TabIndex = 17
        Me.lblStampNbr.Text = "Stamp Number"
        Me.lblStampNbr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAbove50PercentWicSales
        '
        Me.chkAbove50PercentWicSales.AutoSize = True
        Me.chkAbove50PercentWicSales.Location = New System.Drawing.Point(812, 93)
        Me.chkAbove50PercentWicSales.Name = "chkAbove50PercentWicSales"
        Me.chkAbove50PercentWicSales.Size = New System.Drawing.Size(133, 17)
        Me.chkAbove50PercentWicSales.TabIndex = 11
        Me.chkAbove50PercentWicSales.Text = "Above 50% WIC Sales"
        Me.chkAbove50PercentWicSales.UseVisualStyleBackColor = True
        '
        'cboCorporateParent
        '
        Me.cboCorporateParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorporateParent.FormattingEnabled = True
        Me.cboCorporateParent.Location = New System.Drawing.Point(309, 41)
        Me.cboCorporateParent.Name = "cboCorporateParent"
        Me.cboCorporateParent.Size = New System.Drawing.Size(440, 21)
        Me.cboCorporateParent.TabIndex = 6
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(766, 20)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(40, 13)
        Me.lblCounty.TabIndex = 2
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboPeerGroup
        '
        Me.cboPeerGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeerGroup.FormattingEnabled = True
        Me.cboPeerGroup.Location = New System.Drawing.Point(456, 67)
        Me.cboPeerGroup.Name = "cboPeerGroup"
        Me.cboPeerGroup.Size = New System.Drawing.Size(293, 21)
        Me.cboPeerGroup.TabIndex = 9
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(812, 16)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(136, 21)
        Me.cboCounty.TabIndex = 4
        '
        'cboStoreType
        '
        Me.cboStoreType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStoreType.FormattingEnabled = True
        Me.cboStoreType.Location = New System.Drawing.Point(92, 67)
        Me.cboStoreType.Name = "cboStoreType"
        Me.cboStoreType.Size = New System.Drawing.Size(278, 21)
        Me.cboStoreType.TabIndex = 8
        '
        'lblVendor
        '
        Me.lblVendor.Location = New System.Drawing.Point(224, 20)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(79, 17)
        Me.lblVendor.TabIndex = 8
        Me.lblVendor.Text = "Vendor Name"
        Me.lblVendor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(766, 72)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(40, 13)
        Me.lblZip.TabIndex = 6
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.Location = New System.Drawing.Point(361, 72)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(89, 13)
        Me.lblPeerGroup.TabIndex = 12
        Me.lblPeerGroup.Text = "Peer Group"
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(766, 45)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(40, 13)
        Me.lblCity.TabIndex = 4
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVendor
        '
        Me.txtVendor.Location = New System.Drawing.Point(309, 16)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(440, 20)
        Me.txtVendor.TabIndex = 3
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(812, 41)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(136, 21)
        Me.cboCity.TabIndex = 7
        '
        'lblStoreType
        '
        Me.lblStoreType.Location = New System.Drawing.Point(9, 72)
        Me.lblStoreType.Name = "lblStoreType"
        Me.lblStoreType.Size = New System.Drawing.Size(77, 13)
        Me.lblStoreType.TabIndex = 10
        Me.lblStoreType.Text = "Store Type"
        Me.lblStoreType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(32, 20)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(55, 13)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCorporateParent
        '
        Me.lblCorporateParent.Location = New System.Drawing.Point(198, 45)
        Me.lblCorporateParent.Name = "lblCorporateParent"
        Me.lblCorporateParent.Size = New System.Drawing.Size(105, 13)
        Me.lblCorporateParent.TabIndex = 14
        Me.lblCorporateParent.Text = "Corporate Parent"
        Me.lblCorporateParent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVendorID.Location = New System.Drawing.Point(93, 16)
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.Pattern = Nothing
        Me.txtVendorID.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVendorID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtVendorID.Size = New System.Drawing.Size(75, 20)
        Me.txtVendorID.TabIndex = 2
        Me.txtVendorID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'gbAbove50PercentVendors
        '
        Me.gbAbove50PercentVendors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAbove50PercentVendors.Controls.Add(Me.dgvAbove50PercentVendors)
        Me.gbAbove50PercentVendors.Enabled = False
        Me.gbAbove50PercentVendors.Location = New System.Drawing.Point(3, 32)
        Me.gbAbove50PercentVendors.Name = "gbAbove50PercentVendors"
        Me.gbAbove50PercentVendors.Size = New System.Drawing.Size(986, 232)
        Me.gbAbove50PercentVendors.TabIndex = 1
        Me.gbAbove50PercentVendors.TabStop = False
        Me.gbAbove50PercentVendors.Text = "Vendors Selected as Having Above 50% WIC Sales"
        '
        'lblAbove50PercentIndicator
        '
        Me.lblAbove50PercentIndicator.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAbove50PercentIndicator.Location = New System.Drawing.Point(42, 283)
        Me.lblAbove50PercentIndicator.Name = "lblAbove50PercentIndicator"
        Me.lblAbove50PercentIndicator.Size = New System.Drawing.Size(223, 13)
        Me.lblAbove50PercentIndicator.TabIndex = 17
        Me.lblAbove50PercentIndicator.Text = "Indicates WIC sales are above 50%"
        Me.lblAbove50PercentIndicator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAbove50PercentIndicatorColor
        '
        Me.lblAbove50PercentIndicatorColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAbove50PercentIndicatorColor.BackColor = System.Drawing.Color.Yellow
        Me.lblAbove50PercentIndicatorColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAbove50PercentIndicatorColor.Location = New System.Drawing.Point(20, 282)
        Me.lblAbove50PercentIndicatorColor.Name = "lblAbove50PercentIndicatorColor"
        Me.lblAbove50PercentIndicatorColor.Size = New System.Drawing.Size(16, 16)
        Me.lblAbove50PercentIndicatorColor.TabIndex = 16
        '
        'pbProgress
        '
        Me.pbProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbProgress.Location = New System.Drawing.Point(242, 286)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(262, 12)
        Me.pbProgress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbProgress.TabIndex = 19
        Me.pbProgress.Visible = False
        '
        'lblCurrentStep
        '
        Me.lblCurrentStep.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentStep.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentStep.Location = New System.Drawing.Point(240, 270)
        Me.lblCurrentStep.Name = "lblCurrentStep"
        Me.lblCurrentStep.Size = New System.Drawing.Size(264, 13)
        Me.lblCurrentStep.TabIndex = 18
        Me.lblCurrentStep.Text = "Current step"
        Me.lblCurrentStep.Visible = False
        '
        'bwVendorDataWorker
        '
        Me.bwVendorDataWorker.WorkerReportsProgress = True
        '
        'bwRegularVendorsWorker
        '
        Me.bwRegularVendorsWorker.WorkerReportsProgress = True
        '
        'bwAbove50PercentVendorsWorker
        '
        Me.bwAbove50PercentVendorsWorker.WorkerReportsProgress = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbRegularVendors)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pbProgress)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnRemove)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblCurrentStep)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnAdd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblAbove50PercentIndicator)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblAbove50PercentIndicatorColor)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gbAbove50PercentVendors)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnOk)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnCancel)
        Me.SplitContainer1.Size = New System.Drawing.Size(992, 664)
        Me.SplitContainer1.SplitterDistance = 355
        Me.SplitContainer1.TabIndex = 20
        '
        'frmAbove50PercentVendors
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(992, 664)
        Me.Controls.Add(Me.SplitContainer1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(784, 565)
        Me.Name = "frmAbove50PercentVendors"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Above-50% Vendors"
        CType(Me.dgvRegularVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAbove50PercentVendors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRegularVendors.ResumeLayout(False)
        Me.gbFilter.ResumeLayout(False)
        Me.gbFilter.PerformLayout()
        Me.gbAbove50PercentVendors.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvRegularVendors As System.Windows.Forms.DataGridView
    Friend WithEvents dgvAbove50PercentVendors As System.Windows.Forms.DataGridView
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbRegularVendors As System.Windows.Forms.GroupBox
    Friend WithEvents gbAbove50PercentVendors As System.Windows.Forms.GroupBox
    Friend WithEvents cboStoreType As System.Windows.Forms.ComboBox
    Friend WithEvents cboPeerGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblStoreType As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents txtVendorID As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents cboCorporateParent As System.Windows.Forms.ComboBox
    Friend WithEvents lblCorporateParent As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents gbFilter As System.Windows.Forms.GroupBox
    Friend WithEvents lblAbove50PercentIndicator As System.Windows.Forms.Label
    Friend WithEvents lblAbove50PercentIndicatorColor As System.Windows.Forms.Label
    Friend WithEvents chkAbove50PercentWicSales As System.Windows.Forms.CheckBox
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCurrentStep As System.Windows.Forms.Label
    Friend WithEvents bwVendorDataWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents bwRegularVendorsWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents bwAbove50PercentVendorsWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblStampNbr As System.Windows.Forms.Label
    Friend WithEvents txtStampNbr As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtZIP As WIC.Windows.Common.ZipControl
End Class
