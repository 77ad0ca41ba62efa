<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodItemBaseCatLimits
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboBaseFoodCategory = New System.Windows.Forms.ComboBox
        Me.cboBFAmt = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmnuDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DebugMenuOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmnuDGV_AddAllMissingRowsForCat = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_CopyToAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_CopyToAll_IV = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_CopyToAll_V = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_CopyToAll_VI = New System.Windows.Forms.ToolStripMenuItem
        Me.cmnuDGV_CopyToAll_VII = New System.Windows.Forms.ToolStripMenuItem
        Me.cboAgeCategory = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbActive = New System.Windows.Forms.RadioButton
        Me.rbInactive = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.cboMultiples = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboDistribution = New System.Windows.Forms.ComboBox
        Me.btnAddRow = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnExportExcel = New System.Windows.Forms.Button
        Me.grpDGV = New System.Windows.Forms.GroupBox
        Me.lblFoodPackage = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.dgv = New WIC.Windows.Common.SortableDatagridvew
        Me.btnDeleteRow = New System.Windows.Forms.Button
        Me.BASEFOODCATEGORYID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.WICSTATUS = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.BREASTFEEDINGAMOUNT = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.AgeWic = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Multiples = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.MaxQty = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.MaxRX = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.MaxFPIII = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.MaxQtyOnCheck = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.MinQty = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.InitialQty = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.IncrementQty = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.RetailPkgQty = New WIC.Windows.Common.DataGridViewDecimalColumn
        Me.Distribution = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.IsActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CREATEUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CREATEDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MODIFYUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MODIFYDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C2Key = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AGECATEGORYID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmnuDGV.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpDGV.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(399, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "WIC Status"
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.FormattingEnabled = True
        Me.cboWICStatus.Location = New System.Drawing.Point(465, 29)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(146, 21)
        Me.cboWICStatus.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Base Food Category"
        '
        'cboBaseFoodCategory
        '
        Me.cboBaseFoodCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaseFoodCategory.FormattingEnabled = True
        Me.cboBaseFoodCategory.Location = New System.Drawing.Point(115, 29)
        Me.cboBaseFoodCategory.Name = "cboBaseFoodCategory"
        Me.cboBaseFoodCategory.Size = New System.Drawing.Size(276, 21)
        Me.cboBaseFoodCategory.TabIndex = 0
        '
        'cboBFAmt
        '
        Me.cboBFAmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBFAmt.FormattingEnabled = True
        Me.cboBFAmt.Location = New System.Drawing.Point(115, 70)
        Me.cboBFAmt.Name = "cboBFAmt"
        Me.cboBFAmt.Size = New System.Drawing.Size(213, 21)
        Me.cboBFAmt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Breastfeeding Amt"
        '
        'cmnuDGV
        '
        Me.cmnuDGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugMenuOnlyToolStripMenuItem, Me.ToolStripSeparator1, Me.cmnuDGV_AddAllMissingRowsForCat, Me.cmnuDGV_CopyToAll})
        Me.cmnuDGV.Name = "cmnuDGV"
        Me.cmnuDGV.Size = New System.Drawing.Size(292, 76)
        '
        'DebugMenuOnlyToolStripMenuItem
        '
        Me.DebugMenuOnlyToolStripMenuItem.Name = "DebugMenuOnlyToolStripMenuItem"
        Me.DebugMenuOnlyToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.DebugMenuOnlyToolStripMenuItem.Text = "Debug Menu Only"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(288, 6)
        '
        'cmnuDGV_AddAllMissingRowsForCat
        '
        Me.cmnuDGV_AddAllMissingRowsForCat.Name = "cmnuDGV_AddAllMissingRowsForCat"
        Me.cmnuDGV_AddAllMissingRowsForCat.Size = New System.Drawing.Size(291, 22)
        Me.cmnuDGV_AddAllMissingRowsForCat.Text = "Add all missing rows for current category"
        '
        'cmnuDGV_CopyToAll
        '
        Me.cmnuDGV_CopyToAll.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuDGV_CopyToAll_IV, Me.cmnuDGV_CopyToAll_V, Me.cmnuDGV_CopyToAll_VI, Me.cmnuDGV_CopyToAll_VII})
        Me.cmnuDGV_CopyToAll.Name = "cmnuDGV_CopyToAll"
        Me.cmnuDGV_CopyToAll.Size = New System.Drawing.Size(291, 22)
        Me.cmnuDGV_CopyToAll.Text = "Copy values from this row to "
        '
        'cmnuDGV_CopyToAll_IV
        '
        Me.cmnuDGV_CopyToAll_IV.Name = "cmnuDGV_CopyToAll_IV"
        Me.cmnuDGV_CopyToAll_IV.Size = New System.Drawing.Size(157, 22)
        Me.cmnuDGV_CopyToAll_IV.Text = "All Food Pkg IV"
        '
        'cmnuDGV_CopyToAll_V
        '
        Me.cmnuDGV_CopyToAll_V.Name = "cmnuDGV_CopyToAll_V"
        Me.cmnuDGV_CopyToAll_V.Size = New System.Drawing.Size(157, 22)
        Me.cmnuDGV_CopyToAll_V.Text = "All Food Pkg V"
        '
        'cmnuDGV_CopyToAll_VI
        '
        Me.cmnuDGV_CopyToAll_VI.Name = "cmnuDGV_CopyToAll_VI"
        Me.cmnuDGV_CopyToAll_VI.Size = New System.Drawing.Size(157, 22)
        Me.cmnuDGV_CopyToAll_VI.Text = "All Food Pkg VI"
        '
        'cmnuDGV_CopyToAll_VII
        '
        Me.cmnuDGV_CopyToAll_VII.Name = "cmnuDGV_CopyToAll_VII"
        Me.cmnuDGV_CopyToAll_VII.Size = New System.Drawing.Size(157, 22)
        Me.cmnuDGV_CopyToAll_VII.Text = "All Food Pkg VII"
        '
        'cboAgeCategory
        '
        Me.cboAgeCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgeCategory.FormattingEnabled = True
        Me.cboAgeCategory.Items.AddRange(New Object() {"All", "Pregnant", "Breastfeeding", "Infant", "Child"})
        Me.cboAgeCategory.Location = New System.Drawing.Point(431, 72)
        Me.cboAgeCategory.Name = "cboAgeCategory"
        Me.cboAgeCategory.Size = New System.Drawing.Size(180, 21)
        Me.cboAgeCategory.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(354, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Age Category"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(812, 510)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(902, 510)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.cboMultiples)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboDistribution)
        Me.GroupBox1.Controls.Add(Me.btnAddRow)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.cboBaseFoodCategory)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboWICStatus)
        Me.GroupBox1.Controls.Add(Me.cboAgeCategory)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboBFAmt)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(981, 113)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Criteria"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(892, 49)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "&Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbActive)
        Me.GroupBox3.Controls.Add(Me.rbInactive)
        Me.GroupBox3.Controls.Add(Me.rbAll)
        Me.GroupBox3.Location = New System.Drawing.Point(809, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(77, 95)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        '
        'rbActive
        '
        Me.rbActive.AutoSize = True
        Me.rbActive.Checked = True
        Me.rbActive.Location = New System.Drawing.Point(10, 19)
        Me.rbActive.Name = "rbActive"
        Me.rbActive.Size = New System.Drawing.Size(55, 17)
        Me.rbActive.TabIndex = 0
        Me.rbActive.TabStop = True
        Me.rbActive.Tag = "Status"
        Me.rbActive.Text = "Active"
        Me.rbActive.UseVisualStyleBackColor = True
        '
        'rbInactive
        '
        Me.rbInactive.AutoSize = True
        Me.rbInactive.Location = New System.Drawing.Point(10, 38)
        Me.rbInactive.Name = "rbInactive"
        Me.rbInactive.Size = New System.Drawing.Size(63, 17)
        Me.rbInactive.TabIndex = 1
        Me.rbInactive.Tag = "Status"
        Me.rbInactive.Text = "Inactive"
        Me.rbInactive.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(10, 57)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(36, 17)
        Me.rbAll.TabIndex = 2
        Me.rbAll.Tag = "Status"
        Me.rbAll.Text = "All"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'cboMultiples
        '
        Me.cboMultiples.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultiples.FormattingEnabled = True
        Me.cboMultiples.Location = New System.Drawing.Point(723, 70)
        Me.cboMultiples.Name = "cboMultiples"
        Me.cboMultiples.Size = New System.Drawing.Size(78, 21)
        Me.cboMultiples.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(617, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Multiples/Enhanced"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(658, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Distribution"
        '
        'cboDistribution
        '
        Me.cboDistribution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistribution.FormattingEnabled = True
        Me.cboDistribution.Location = New System.Drawing.Point(723, 29)
        Me.cboDistribution.Name = "cboDistribution"
        Me.cboDistribution.Size = New System.Drawing.Size(78, 21)
        Me.cboDistribution.TabIndex = 2
        '
        'btnAddRow
        '
        Me.btnAddRow.Location = New System.Drawing.Point(892, 84)
        Me.btnAddRow.Name = "btnAddRow"
        Me.btnAddRow.Size = New System.Drawing.Size(75, 23)
        Me.btnAddRow.TabIndex = 9
        Me.btnAddRow.Text = "&Add Row"
        Me.btnAddRow.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(892, 16)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 7
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnExportExcel
        '
        Me.btnExportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportExcel.Location = New System.Drawing.Point(100, 333)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(88, 23)
        Me.btnExportExcel.TabIndex = 1
        Me.btnExportExcel.Text = "&Export to Excel"
        Me.btnExportExcel.UseVisualStyleBackColor = True
        '
        'grpDGV
        '
        Me.grpDGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDGV.Controls.Add(Me.lblFoodPackage)
        Me.grpDGV.Controls.Add(Me.GroupBox2)
        Me.grpDGV.Controls.Add(Me.dgv)
        Me.grpDGV.Controls.Add(Me.btnExportExcel)
        Me.grpDGV.Controls.Add(Me.btnDeleteRow)
        Me.grpDGV.Location = New System.Drawing.Point(15, 131)
        Me.grpDGV.Name = "grpDGV"
        Me.grpDGV.Size = New System.Drawing.Size(981, 369)
        Me.grpDGV.TabIndex = 1
        Me.grpDGV.TabStop = False
        Me.grpDGV.Text = "Base Food Category Limits"
        '
        'lblFoodPackage
        '
        Me.lblFoodPackage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFoodPackage.AutoSize = True
        Me.lblFoodPackage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFoodPackage.Location = New System.Drawing.Point(604, 343)
        Me.lblFoodPackage.Name = "lblFoodPackage"
        Me.lblFoodPackage.Size = New System.Drawing.Size(84, 13)
        Me.lblFoodPackage.TabIndex = 13
        Me.lblFoodPackage.Text = "lblFoodPackage"
        Me.lblFoodPackage.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(310, 331)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(236, 32)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Key"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.LightGreen
        Me.Label7.Location = New System.Drawing.Point(48, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "New"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Yellow
        Me.Label8.Location = New System.Drawing.Point(83, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Edited"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(126, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Unmodified/Saved"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BASEFOODCATEGORYID, Me.WICSTATUS, Me.BREASTFEEDINGAMOUNT, Me.AgeWic, Me.Multiples, Me.MaxQty, Me.MaxRX, Me.MaxFPIII, Me.MaxQtyOnCheck, Me.MinQty, Me.InitialQty, Me.IncrementQty, Me.RetailPkgQty, Me.Distribution, Me.IsActive, Me.CREATEUSERID, Me.CREATEDTTM, Me.MODIFYUSERID, Me.MODIFYDTTM, Me.C2Key, Me.AGECATEGORYID})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.Location = New System.Drawing.Point(6, 19)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowHeadersWidth = 20
        Me.dgv.ShowCellErrors = False
        Me.dgv.Size = New System.Drawing.Size(969, 307)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 0
        '
        'btnDeleteRow
        '
        Me.btnDeleteRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteRow.Location = New System.Drawing.Point(19, 333)
        Me.btnDeleteRow.Name = "btnDeleteRow"
        Me.btnDeleteRow.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteRow.TabIndex = 0
        Me.btnDeleteRow.Text = "&Delete Row"
        Me.btnDeleteRow.UseVisualStyleBackColor = True
        '
        'BASEFOODCATEGORYID
        '
        Me.BASEFOODCATEGORYID.DataPropertyName = "BASEFOODCATEGORYID"
        Me.BASEFOODCATEGORYID.HeaderText = "Base Food Category"
        Me.BASEFOODCATEGORYID.Name = "BASEFOODCATEGORYID"
        Me.BASEFOODCATEGORYID.ReadOnly = True
        Me.BASEFOODCATEGORYID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BASEFOODCATEGORYID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.BASEFOODCATEGORYID.Width = 130
        '
        'WICSTATUS
        '
        Me.WICSTATUS.DataPropertyName = "WICSTATUS"
        Me.WICSTATUS.HeaderText = "WIC Status"
        Me.WICSTATUS.Name = "WICSTATUS"
        Me.WICSTATUS.ReadOnly = True
        Me.WICSTATUS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WICSTATUS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.WICSTATUS.Width = 90
        '
        'BREASTFEEDINGAMOUNT
        '
        Me.BREASTFEEDINGAMOUNT.DataPropertyName = "BREASTFEEDINGAMOUNT"
        Me.BREASTFEEDINGAMOUNT.HeaderText = "Breastfeeding Amount"
        Me.BREASTFEEDINGAMOUNT.Name = "BREASTFEEDINGAMOUNT"
        Me.BREASTFEEDINGAMOUNT.ReadOnly = True
        Me.BREASTFEEDINGAMOUNT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BREASTFEEDINGAMOUNT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.BREASTFEEDINGAMOUNT.Width = 110
        '
        'AgeWic
        '
        Me.AgeWic.DataPropertyName = "AgeWic"
        Me.AgeWic.HeaderText = "Age Category"
        Me.AgeWic.Name = "AgeWic"
        Me.AgeWic.ReadOnly = True
        Me.AgeWic.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AgeWic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AgeWic.Width = 155
        '
        'Multiples
        '
        Me.Multiples.DataPropertyName = "Multiples"
        Me.Multiples.HeaderText = "Multiples/ Enhanced"
        Me.Multiples.Name = "Multiples"
        Me.Multiples.ReadOnly = True
        Me.Multiples.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Multiples.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Multiples.Width = 59
        '
        'MaxQty
        '
        Me.MaxQty.DataPropertyName = "MaxQty"
        DataGridViewCellStyle3.Format = "#####0.##"
        Me.MaxQty.DefaultCellStyle = DataGridViewCellStyle3
        Me.MaxQty.FormatString = "#####0.##"
        Me.MaxQty.HeaderText = "Max Qty"
        Me.MaxQty.MaxValue = "999999.99"
        Me.MaxQty.MinValue = "0"
        Me.MaxQty.Name = "MaxQty"
        Me.MaxQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxQty.Width = 56
        '
        'MaxRX
        '
        Me.MaxRX.DataPropertyName = "MaxRX"
        DataGridViewCellStyle4.Format = "#####0.##"
        Me.MaxRX.DefaultCellStyle = DataGridViewCellStyle4
        Me.MaxRX.FormatString = "#####0.##"
        Me.MaxRX.HeaderText = "Max RX"
        Me.MaxRX.MaxValue = "999999.99"
        Me.MaxRX.MinValue = "0"
        Me.MaxRX.Name = "MaxRX"
        Me.MaxRX.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxRX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxRX.Width = 56
        '
        'MaxFPIII
        '
        Me.MaxFPIII.DataPropertyName = "MaxFPIII"
        DataGridViewCellStyle5.Format = "#####0.##"
        Me.MaxFPIII.DefaultCellStyle = DataGridViewCellStyle5
        Me.MaxFPIII.FormatString = "#####0.##"
        Me.MaxFPIII.HeaderText = "Max FPIII"
        Me.MaxFPIII.MaxValue = "999999.99"
        Me.MaxFPIII.MinValue = "0"
        Me.MaxFPIII.Name = "MaxFPIII"
        Me.MaxFPIII.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxFPIII.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxFPIII.Width = 56
        '
        'MaxQtyOnCheck
        '
        Me.MaxQtyOnCheck.DataPropertyName = "MaxQtyOnCheck"
        DataGridViewCellStyle6.Format = "#####0.##"
        Me.MaxQtyOnCheck.DefaultCellStyle = DataGridViewCellStyle6
        Me.MaxQtyOnCheck.FormatString = "#####0.##"
        Me.MaxQtyOnCheck.HeaderText = "Max Check Qty"
        Me.MaxQtyOnCheck.MaxValue = "999999.99"
        Me.MaxQtyOnCheck.MinValue = "0"
        Me.MaxQtyOnCheck.Name = "MaxQtyOnCheck"
        Me.MaxQtyOnCheck.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxQtyOnCheck.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxQtyOnCheck.Width = 70
        '
        'MinQty
        '
        Me.MinQty.DataPropertyName = "MinQty"
        DataGridViewCellStyle7.Format = "#####0.##"
        Me.MinQty.DefaultCellStyle = DataGridViewCellStyle7
        Me.MinQty.FormatString = "#####0.##"
        Me.MinQty.HeaderText = "Min Qty"
        Me.MinQty.MaxValue = "999999.99"
        Me.MinQty.MinValue = "0"
        Me.MinQty.Name = "MinQty"
        Me.MinQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MinQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MinQty.Width = 45
        '
        'InitialQty
        '
        Me.InitialQty.DataPropertyName = "InitialQty"
        DataGridViewCellStyle8.Format = "#####0.##"
        Me.InitialQty.DefaultCellStyle = DataGridViewCellStyle8
        Me.InitialQty.FormatString = "#####0.##"
        Me.InitialQty.HeaderText = "Initial Qty"
        Me.InitialQty.MaxValue = "999999.99"
        Me.InitialQty.MinValue = "0"
        Me.InitialQty.Name = "InitialQty"
        Me.InitialQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.InitialQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.InitialQty.Width = 56
        '
        'IncrementQty
        '
        Me.IncrementQty.DataPropertyName = "IncrementQty"
        DataGridViewCellStyle9.Format = "#####0.##"
        Me.IncrementQty.DefaultCellStyle = DataGridViewCellStyle9
        Me.IncrementQty.FormatString = "#####0.##"
        Me.IncrementQty.HeaderText = "Increment Qty"
        Me.IncrementQty.MaxValue = "999999.99"
        Me.IncrementQty.MinValue = "0"
        Me.IncrementQty.Name = "IncrementQty"
        Me.IncrementQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncrementQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.IncrementQty.Width = 60
        '
        'RetailPkgQty
        '
        Me.RetailPkgQty.DataPropertyName = "RetailPkgQty"
        DataGridViewCellStyle10.Format = "#####0.##"
        Me.RetailPkgQty.DefaultCellStyle = DataGridViewCellStyle10
        Me.RetailPkgQty.FormatString = "#####0.##"
        Me.RetailPkgQty.HeaderText = "Pkg Qty"
        Me.RetailPkgQty.MaxValue = "999999.00"
        Me.RetailPkgQty.MinValue = "0"
        Me.RetailPkgQty.Name = "RetailPkgQty"
        Me.RetailPkgQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RetailPkgQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.RetailPkgQty.Width = 56
        '
        'Distribution
        '
        Me.Distribution.DataPropertyName = "Distribution"
        Me.Distribution.HeaderText = "Distribution"
        Me.Distribution.Name = "Distribution"
        Me.Distribution.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Distribution.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Distribution.Width = 84
        '
        'IsActive
        '
        Me.IsActive.DataPropertyName = "IsActive"
        Me.IsActive.HeaderText = "Active"
        Me.IsActive.Name = "IsActive"
        Me.IsActive.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsActive.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.IsActive.Width = 50
        '
        'CREATEUSERID
        '
        Me.CREATEUSERID.DataPropertyName = "CREATEUSERID"
        Me.CREATEUSERID.HeaderText = "CREATEUSERID"
        Me.CREATEUSERID.MaxInputLength = 20
        Me.CREATEUSERID.Name = "CREATEUSERID"
        Me.CREATEUSERID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CREATEUSERID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.CREATEUSERID.Visible = False
        '
        'CREATEDTTM
        '
        Me.CREATEDTTM.DataPropertyName = "CREATEDTTM"
        Me.CREATEDTTM.HeaderText = "CREATEDTTM"
        Me.CREATEDTTM.Name = "CREATEDTTM"
        Me.CREATEDTTM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CREATEDTTM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.CREATEDTTM.Visible = False
        '
        'MODIFYUSERID
        '
        Me.MODIFYUSERID.DataPropertyName = "MODIFYUSERID"
        Me.MODIFYUSERID.HeaderText = "MODIFYUSERID"
        Me.MODIFYUSERID.MaxInputLength = 20
        Me.MODIFYUSERID.Name = "MODIFYUSERID"
        Me.MODIFYUSERID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MODIFYUSERID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MODIFYUSERID.Visible = False
        '
        'MODIFYDTTM
        '
        Me.MODIFYDTTM.DataPropertyName = "MODIFYDTTM"
        Me.MODIFYDTTM.HeaderText = "MODIFYDTTM"
        Me.MODIFYDTTM.Name = "MODIFYDTTM"
        Me.MODIFYDTTM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MODIFYDTTM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MODIFYDTTM.Visible = False
        '
        'C2Key
        '
        Me.C2Key.DataPropertyName = "C2Key"
        Me.C2Key.HeaderText = "C2Key"
        Me.C2Key.Name = "C2Key"
        Me.C2Key.ReadOnly = True
        Me.C2Key.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C2Key.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.C2Key.Visible = False
        '
        'AGECATEGORYID
        '
        Me.AGECATEGORYID.DataPropertyName = "AGECATEGORYID"
        Me.AGECATEGORYID.HeaderText = "AGECATEGORYID"
        Me.AGECATEGORYID.MaxInputLength = 1
        Me.AGECATEGORYID.Name = "AGECATEGORYID"
        Me.AGECATEGORYID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AGECATEGORYID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AGECATEGORYID.Visible = False
        '
        'frmFoodItemBaseCatLimits
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1008, 541)
        Me.Controls.Add(Me.grpDGV)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.MinimumSize = New System.Drawing.Size(1000, 560)
        Me.Name = "frmFoodItemBaseCatLimits"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Base Food Category Limits"
        Me.cmnuDGV.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpDGV.ResumeLayout(False)
        Me.grpDGV.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboBaseFoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboBFAmt As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgv As WIC.Windows.Common.SortableDatagridvew
    Friend WithEvents cboAgeCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnExportExcel As System.Windows.Forms.Button
    Friend WithEvents grpDGV As System.Windows.Forms.GroupBox
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbInactive As System.Windows.Forms.RadioButton
    Friend WithEvents rbActive As System.Windows.Forms.RadioButton
    Friend WithEvents btnAddRow As System.Windows.Forms.Button
    Friend WithEvents btnDeleteRow As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDistribution As System.Windows.Forms.ComboBox
    Friend WithEvents cboMultiples As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmnuDGV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuDGV_AddAllMissingRowsForCat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cmnuDGV_CopyToAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_IV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_V As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_VI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_VII As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugMenuOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblFoodPackage As System.Windows.Forms.Label
    Friend WithEvents BASEFOODCATEGORYID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents WICSTATUS As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents BREASTFEEDINGAMOUNT As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AgeWic As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Multiples As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MaxQty As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents MaxRX As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents MaxFPIII As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents MaxQtyOnCheck As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents MinQty As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents InitialQty As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents IncrementQty As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents RetailPkgQty As WIC.Windows.Common.DataGridViewDecimalColumn
    Friend WithEvents Distribution As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents IsActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CREATEUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CREATEDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C2Key As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AGECATEGORYID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
