<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodItemWizardStep2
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnNext = New frmFoodItemWizardStep2.MnemonicButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnBack = New frmFoodItemWizardStep2.MnemonicButton()
        Me.tcLimits = New System.Windows.Forms.TabControl()
        Me.tbFoodItem = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgv = New WIC.Windows.Common.SortableDatagridvew()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.tbBase = New System.Windows.Forms.TabPage()
        Me.tbRiskFactorAssociation = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFoodItemDesc = New System.Windows.Forms.Label()
        Me.cmnuDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DebugMenuOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuDGV_CopyToAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDGV_CopyToAll_IV = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDGV_CopyToAll_V = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDGV_CopyToAll_VI = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDGV_CopyToAll_VII = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrLoaded = New System.Windows.Forms.Timer(Me.components)
        Me.FoodItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WICSTATUS = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BREASTFEEDINGAMOUNT = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AgeWic = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Multiples = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.MaxQty = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.MaxRX = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.MaxFPIII = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.MaxQtyOnCheck = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.MinQty = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.InitialQty = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.IncrementQty = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.RetailPkgQty = New WIC.Windows.Common.DataGridViewDecimalColumn()
        Me.Distribution = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.IsActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CREATEUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CREATEDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AGECATEGORYID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFYUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFYDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FoodItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tcLimits.SuspendLayout()
        Me.tbFoodItem.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuDGV.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Location = New System.Drawing.Point(794, 660)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 5
        Me.btnNext.Text = "&Next >"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(892, 660)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Location = New System.Drawing.Point(713, 660)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 4
        Me.btnBack.Text = "< &Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'tcLimits
        '
        Me.tcLimits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcLimits.Controls.Add(Me.tbFoodItem)
        Me.tcLimits.Controls.Add(Me.tbBase)
        Me.tcLimits.Controls.Add(Me.tbRiskFactorAssociation)
        Me.tcLimits.Location = New System.Drawing.Point(12, 41)
        Me.tcLimits.Name = "tcLimits"
        Me.tcLimits.SelectedIndex = 0
        Me.tcLimits.Size = New System.Drawing.Size(955, 599)
        Me.tcLimits.TabIndex = 1
        '
        'tbFoodItem
        '
        Me.tbFoodItem.Controls.Add(Me.GroupBox1)
        Me.tbFoodItem.Controls.Add(Me.btnRestore)
        Me.tbFoodItem.Location = New System.Drawing.Point(4, 22)
        Me.tbFoodItem.Name = "tbFoodItem"
        Me.tbFoodItem.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFoodItem.Size = New System.Drawing.Size(947, 573)
        Me.tbFoodItem.TabIndex = 1
        Me.tbFoodItem.Text = "Food Item Limits"
        Me.tbFoodItem.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgv)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 32)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(941, 538)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Food Item Limits"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FoodItemDesc, Me.WICSTATUS, Me.BREASTFEEDINGAMOUNT, Me.AgeWic, Me.Multiples, Me.MaxQty, Me.MaxRX, Me.MaxFPIII, Me.MaxQtyOnCheck, Me.MinQty, Me.InitialQty, Me.IncrementQty, Me.RetailPkgQty, Me.Distribution, Me.IsActive, Me.CREATEUSERID, Me.CREATEDTTM, Me.AGECATEGORYID, Me.MODIFYUSERID, Me.MODIFYDTTM, Me.CKey, Me.FoodItemID})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(6, 19)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowHeadersWidth = 20
        Me.dgv.ShowCellErrors = False
        Me.dgv.Size = New System.Drawing.Size(929, 513)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 0
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.Location = New System.Drawing.Point(809, 7)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(129, 23)
        Me.btnRestore.TabIndex = 0
        Me.btnRestore.Text = "&Reset Food Item Limits"
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'tbBase
        '
        Me.tbBase.Location = New System.Drawing.Point(4, 22)
        Me.tbBase.Name = "tbBase"
        Me.tbBase.Padding = New System.Windows.Forms.Padding(3)
        Me.tbBase.Size = New System.Drawing.Size(947, 573)
        Me.tbBase.TabIndex = 0
        Me.tbBase.Text = "Base Food Category Limits"
        Me.tbBase.UseVisualStyleBackColor = True
        '
        'tbRiskFactorAssociation
        '
        Me.tbRiskFactorAssociation.Location = New System.Drawing.Point(4, 22)
        Me.tbRiskFactorAssociation.Name = "tbRiskFactorAssociation"
        Me.tbRiskFactorAssociation.Padding = New System.Windows.Forms.Padding(3)
        Me.tbRiskFactorAssociation.Size = New System.Drawing.Size(947, 573)
        Me.tbRiskFactorAssociation.TabIndex = 2
        Me.tbRiskFactorAssociation.Text = "Risk Factor Associations"
        Me.tbRiskFactorAssociation.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Food Item"
        '
        'lblFoodItemDesc
        '
        Me.lblFoodItemDesc.AutoSize = True
        Me.lblFoodItemDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFoodItemDesc.Location = New System.Drawing.Point(65, 12)
        Me.lblFoodItemDesc.Name = "lblFoodItemDesc"
        Me.lblFoodItemDesc.Size = New System.Drawing.Size(32, 13)
        Me.lblFoodItemDesc.TabIndex = 1
        Me.lblFoodItemDesc.Text = "Desc"
        '
        'cmnuDGV
        '
        Me.cmnuDGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugMenuOnlyToolStripMenuItem, Me.ToolStripSeparator1, Me.cmnuDGV_CopyToAll})
        Me.cmnuDGV.Name = "cmnuDGV"
        Me.cmnuDGV.Size = New System.Drawing.Size(230, 54)
        '
        'DebugMenuOnlyToolStripMenuItem
        '
        Me.DebugMenuOnlyToolStripMenuItem.Name = "DebugMenuOnlyToolStripMenuItem"
        Me.DebugMenuOnlyToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.DebugMenuOnlyToolStripMenuItem.Text = "Debug Menu Only"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(226, 6)
        '
        'cmnuDGV_CopyToAll
        '
        Me.cmnuDGV_CopyToAll.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuDGV_CopyToAll_IV, Me.cmnuDGV_CopyToAll_V, Me.cmnuDGV_CopyToAll_VI, Me.cmnuDGV_CopyToAll_VII})
        Me.cmnuDGV_CopyToAll.Name = "cmnuDGV_CopyToAll"
        Me.cmnuDGV_CopyToAll.Size = New System.Drawing.Size(229, 22)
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
        'FoodItemDesc
        '
        Me.FoodItemDesc.DataPropertyName = "FoodItemDesc"
        Me.FoodItemDesc.HeaderText = "Food Item"
        Me.FoodItemDesc.MaxInputLength = 50
        Me.FoodItemDesc.Name = "FoodItemDesc"
        Me.FoodItemDesc.ReadOnly = True
        Me.FoodItemDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FoodItemDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.FoodItemDesc.Width = 130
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
        DataGridViewCellStyle13.Format = "#####0.##"
        Me.MaxQty.DefaultCellStyle = DataGridViewCellStyle13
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
        DataGridViewCellStyle14.Format = "#####0.##"
        Me.MaxRX.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle8.Format = "#####0.##"
        Me.MaxFPIII.DefaultCellStyle = DataGridViewCellStyle8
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
        DataGridViewCellStyle9.Format = "#####0.##"
        Me.MaxQtyOnCheck.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle10.Format = "#####0.##"
        Me.MinQty.DefaultCellStyle = DataGridViewCellStyle10
        Me.MinQty.FormatString = "#####0.##"
        Me.MinQty.HeaderText = "Min Qty"
        Me.MinQty.MaxValue = "999999.99"
        Me.MinQty.MinValue = "0"
        Me.MinQty.Name = "MinQty"
        Me.MinQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MinQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'InitialQty
        '
        Me.InitialQty.DataPropertyName = "InitialQty"
        DataGridViewCellStyle11.Format = "#####0.##"
        Me.InitialQty.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle15.Format = "#####0.##"
        Me.IncrementQty.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Format = "#####0.##"
        Me.RetailPkgQty.DefaultCellStyle = DataGridViewCellStyle16
        Me.RetailPkgQty.FormatString = "#####0.##"
        Me.RetailPkgQty.HeaderText = "Pkg Qty"
        Me.RetailPkgQty.MaxValue = "999999.99"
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
        'CKey
        '
        Me.CKey.DataPropertyName = "CKey"
        Me.CKey.HeaderText = "CKey"
        Me.CKey.Name = "CKey"
        Me.CKey.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CKey.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.CKey.Visible = False
        '
        'FoodItemID
        '
        Me.FoodItemID.DataPropertyName = "FoodItemID"
        Me.FoodItemID.HeaderText = "Food Item"
        Me.FoodItemID.Name = "FoodItemID"
        Me.FoodItemID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FoodItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.FoodItemID.Visible = False
        '
        'frmFoodItemWizardStep2
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(984, 682)
        Me.Controls.Add(Me.lblFoodItemDesc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tcLimits)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.KeyPreview = True
        Me.Name = "frmFoodItemWizardStep2"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Food Item Wizard (2 of 3)"
        Me.tcLimits.ResumeLayout(False)
        Me.tbFoodItem.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuDGV.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNext As frmFoodItemWizardStep2.MnemonicButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As frmFoodItemWizardStep2.MnemonicButton
    Friend WithEvents tcLimits As System.Windows.Forms.TabControl
    Friend WithEvents tbBase As System.Windows.Forms.TabPage
    Friend WithEvents tbFoodItem As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFoodItemDesc As System.Windows.Forms.Label
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents tbRiskFactorAssociation As System.Windows.Forms.TabPage
    Friend WithEvents dgv As WIC.Windows.Common.SortableDatagridvew
    Friend WithEvents cmnuDGV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DebugMenuOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuDGV_CopyToAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_IV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_V As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_VI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDGV_CopyToAll_VII As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tmrLoaded As System.Windows.Forms.Timer
    Friend WithEvents FoodItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents AGECATEGORYID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FoodItemID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
