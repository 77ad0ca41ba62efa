<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRiskFactorAssociation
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnAddRow = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDistribution = New System.Windows.Forms.ComboBox
        Me.cbomultiples = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboBFAmt = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboAgeCategory = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboAssociationRule = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboRiskFactor = New System.Windows.Forms.ComboBox
        Me.dgv = New WIC.Windows.Common.SortableDatagridvew
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnDeleteRow = New System.Windows.Forms.Button
        Me.btnExportToExel = New System.Windows.Forms.Button
        Me.FoodItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RiskFactorDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WICSTATUS = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.BREASTFEEDINGAMOUNT = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.AgeWic = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Multiples = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.RiskFactorAssociationRule = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.MaxQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxRX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxFPIII = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxQtyOnCheck = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MinQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InitialQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IncrementQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RetailPkgQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Distribution = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CKey = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CREATEUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CREATEDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MODIFYUSERID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MODIFYDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FoodItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RiskFactorID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AGECATEGORYID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddRow
        '
        Me.btnAddRow.Location = New System.Drawing.Point(800, 93)
        Me.btnAddRow.Name = "btnAddRow"
        Me.btnAddRow.Size = New System.Drawing.Size(75, 23)
        Me.btnAddRow.TabIndex = 13
        Me.btnAddRow.Text = "&Add Row"
        Me.btnAddRow.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(800, 21)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboDistribution)
        Me.GroupBox1.Controls.Add(Me.cbomultiples)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cboBFAmt)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cboAgeCategory)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboWICStatus)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboAssociationRule)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboRiskFactor)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.btnAddRow)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(918, 135)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Criteria"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(800, 55)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 29
        Me.btnClear.Text = "&Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(634, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Distribution"
        '
        'cboDistribution
        '
        Me.cboDistribution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistribution.FormattingEnabled = True
        Me.cboDistribution.Location = New System.Drawing.Point(699, 96)
        Me.cboDistribution.Name = "cboDistribution"
        Me.cboDistribution.Size = New System.Drawing.Size(78, 21)
        Me.cboDistribution.TabIndex = 27
        '
        'cbomultiples
        '
        Me.cbomultiples.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomultiples.FormattingEnabled = True
        Me.cbomultiples.Items.AddRange(New Object() {"ALL", "Y", "N"})
        Me.cbomultiples.Location = New System.Drawing.Point(470, 95)
        Me.cbomultiples.Name = "cbomultiples"
        Me.cbomultiples.Size = New System.Drawing.Size(121, 21)
        Me.cbomultiples.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(356, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Multiples / Enhanced"
        '
        'cboBFAmt
        '
        Me.cboBFAmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBFAmt.FormattingEnabled = True
        Me.cboBFAmt.Location = New System.Drawing.Point(470, 57)
        Me.cboBFAmt.Name = "cboBFAmt"
        Me.cboBFAmt.Size = New System.Drawing.Size(125, 21)
        Me.cboBFAmt.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(371, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Breastfeeding Amt"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboAgeCategory
        '
        Me.cboAgeCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgeCategory.FormattingEnabled = True
        Me.cboAgeCategory.Items.AddRange(New Object() {"All", "Pregnant", "Breastfeeding", "Infant", "Child"})
        Me.cboAgeCategory.Location = New System.Drawing.Point(113, 57)
        Me.cboAgeCategory.Name = "cboAgeCategory"
        Me.cboAgeCategory.Size = New System.Drawing.Size(226, 21)
        Me.cboAgeCategory.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Age Category"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.FormattingEnabled = True
        Me.cboWICStatus.Location = New System.Drawing.Point(655, 21)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(125, 21)
        Me.cboWICStatus.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(587, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "WIC Status"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Association Rule"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboAssociationRule
        '
        Me.cboAssociationRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssociationRule.FormattingEnabled = True
        Me.cboAssociationRule.Location = New System.Drawing.Point(113, 95)
        Me.cboAssociationRule.Name = "cboAssociationRule"
        Me.cboAssociationRule.Size = New System.Drawing.Size(226, 21)
        Me.cboAssociationRule.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Risk Factor"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboRiskFactor
        '
        Me.cboRiskFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRiskFactor.FormattingEnabled = True
        Me.cboRiskFactor.Location = New System.Drawing.Point(119, 21)
        Me.cboRiskFactor.Name = "cboRiskFactor"
        Me.cboRiskFactor.Size = New System.Drawing.Size(389, 21)
        Me.cboRiskFactor.TabIndex = 15
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FoodItemDesc, Me.RiskFactorDesc, Me.WICSTATUS, Me.BREASTFEEDINGAMOUNT, Me.AgeWic, Me.Multiples, Me.RiskFactorAssociationRule, Me.MaxQty, Me.MaxRX, Me.MaxFPIII, Me.MaxQtyOnCheck, Me.MinQty, Me.InitialQty, Me.IncrementQty, Me.RetailPkgQty, Me.Distribution, Me.CKey, Me.CREATEUSERID, Me.CREATEDTTM, Me.MODIFYUSERID, Me.MODIFYDTTM, Me.FoodItemID, Me.RiskFactorID, Me.AGECATEGORYID})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgv.Location = New System.Drawing.Point(15, 19)
        Me.dgv.Name = "dgv"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgv.RowHeadersVisible = False
        Me.dgv.ShowCellErrors = False
        Me.dgv.Size = New System.Drawing.Size(881, 305)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 15
        Me.dgv.Tag = "DGV"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnDeleteRow)
        Me.GroupBox2.Controls.Add(Me.dgv)
        Me.GroupBox2.Controls.Add(Me.btnExportToExel)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 149)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(918, 364)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Risk Factor Associations"
        '
        'btnDeleteRow
        '
        Me.btnDeleteRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteRow.Location = New System.Drawing.Point(24, 331)
        Me.btnDeleteRow.Name = "btnDeleteRow"
        Me.btnDeleteRow.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteRow.TabIndex = 20
        Me.btnDeleteRow.Text = "&Delete Row"
        Me.btnDeleteRow.UseVisualStyleBackColor = True
        '
        'btnExportToExel
        '
        Me.btnExportToExel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportToExel.Location = New System.Drawing.Point(122, 331)
        Me.btnExportToExel.Name = "btnExportToExel"
        Me.btnExportToExel.Size = New System.Drawing.Size(88, 23)
        Me.btnExportToExel.TabIndex = 19
        Me.btnExportToExel.Text = "&Export to Excel"
        Me.btnExportToExel.UseVisualStyleBackColor = True
        '
        'FoodItemDesc
        '
        Me.FoodItemDesc.DataPropertyName = "FoodItemDesc"
        Me.FoodItemDesc.HeaderText = "Food Item"
        Me.FoodItemDesc.Name = "FoodItemDesc"
        Me.FoodItemDesc.ReadOnly = True
        Me.FoodItemDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FoodItemDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.FoodItemDesc.Width = 130
        '
        'RiskFactorDesc
        '
        Me.RiskFactorDesc.DataPropertyName = "RiskFactorDesc"
        Me.RiskFactorDesc.HeaderText = "Risk Factor"
        Me.RiskFactorDesc.Name = "RiskFactorDesc"
        Me.RiskFactorDesc.ReadOnly = True
        Me.RiskFactorDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RiskFactorDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.RiskFactorDesc.Width = 120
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
        'RiskFactorAssociationRule
        '
        Me.RiskFactorAssociationRule.DataPropertyName = "RiskFactorAssociationRule"
        Me.RiskFactorAssociationRule.HeaderText = "Association Rule"
        Me.RiskFactorAssociationRule.Name = "RiskFactorAssociationRule"
        Me.RiskFactorAssociationRule.ReadOnly = True
        Me.RiskFactorAssociationRule.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RiskFactorAssociationRule.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.RiskFactorAssociationRule.Width = 84
        '
        'MaxQty
        '
        Me.MaxQty.DataPropertyName = "MaxQty"
        Me.MaxQty.HeaderText = "Max Qty"
        Me.MaxQty.Name = "MaxQty"
        Me.MaxQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxQty.Width = 56
        '
        'MaxRX
        '
        Me.MaxRX.DataPropertyName = "MaxRX"
        Me.MaxRX.HeaderText = "Max RX"
        Me.MaxRX.Name = "MaxRX"
        Me.MaxRX.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxRX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxRX.Width = 56
        '
        'MaxFPIII
        '
        Me.MaxFPIII.DataPropertyName = "MaxFPIII"
        Me.MaxFPIII.HeaderText = "Max FPIII"
        Me.MaxFPIII.Name = "MaxFPIII"
        Me.MaxFPIII.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxFPIII.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxFPIII.Width = 56
        '
        'MaxQtyOnCheck
        '
        Me.MaxQtyOnCheck.DataPropertyName = "MaxQtyOnCheck"
        Me.MaxQtyOnCheck.HeaderText = "Max Check Qty"
        Me.MaxQtyOnCheck.Name = "MaxQtyOnCheck"
        Me.MaxQtyOnCheck.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MaxQtyOnCheck.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MaxQtyOnCheck.Width = 70
        '
        'MinQty
        '
        Me.MinQty.DataPropertyName = "MinQty"
        Me.MinQty.HeaderText = "Min Qty"
        Me.MinQty.Name = "MinQty"
        Me.MinQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MinQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MinQty.Width = 56
        '
        'InitialQty
        '
        Me.InitialQty.DataPropertyName = "InitialQty"
        Me.InitialQty.HeaderText = "Initial Qty"
        Me.InitialQty.Name = "InitialQty"
        Me.InitialQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.InitialQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.InitialQty.Width = 56
        '
        'IncrementQty
        '
        Me.IncrementQty.DataPropertyName = "IncrementQty"
        Me.IncrementQty.HeaderText = "Increment Qty"
        Me.IncrementQty.Name = "IncrementQty"
        Me.IncrementQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IncrementQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.IncrementQty.Width = 60
        '
        'RetailPkgQty
        '
        Me.RetailPkgQty.DataPropertyName = "RetailPkgQty"
        Me.RetailPkgQty.HeaderText = "Pkg Qty"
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
        'CKey
        '
        Me.CKey.DataPropertyName = "CKey"
        Me.CKey.HeaderText = "CKey"
        Me.CKey.Name = "CKey"
        Me.CKey.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CKey.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.CKey.Visible = False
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
        'FoodItemID
        '
        Me.FoodItemID.DataPropertyName = "FoodItemID"
        Me.FoodItemID.HeaderText = "Food Item ID"
        Me.FoodItemID.Name = "FoodItemID"
        Me.FoodItemID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FoodItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.FoodItemID.Visible = False
        '
        'RiskFactorID
        '
        Me.RiskFactorID.DataPropertyName = "RiskFactorID"
        Me.RiskFactorID.HeaderText = "Risk Factor ID"
        Me.RiskFactorID.MaxInputLength = 6
        Me.RiskFactorID.Name = "RiskFactorID"
        Me.RiskFactorID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RiskFactorID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.RiskFactorID.Visible = False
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
        'frmRiskFactorAssociation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 527)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimizeBox = False
        Me.Name = "frmRiskFactorAssociation"
        Me.Text = "Risk Factor Association"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAddRow As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboAssociationRule As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboRiskFactor As System.Windows.Forms.ComboBox
    Friend WithEvents dgv As WIC.Windows.Common.SortableDatagridvew
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteRow As System.Windows.Forms.Button
    Friend WithEvents btnExportToExel As System.Windows.Forms.Button
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboAgeCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboBFAmt As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbomultiples As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDistribution As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents FoodItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RiskFactorDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WICSTATUS As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents BREASTFEEDINGAMOUNT As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AgeWic As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Multiples As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents RiskFactorAssociationRule As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MaxQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxRX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxFPIII As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxQtyOnCheck As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InitialQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IncrementQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RetailPkgQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Distribution As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CREATEUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CREATEDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYUSERID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFYDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FoodItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RiskFactorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AGECATEGORYID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
