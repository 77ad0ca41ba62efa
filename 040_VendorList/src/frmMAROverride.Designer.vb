Partial Class frmMAROverride
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents cboPeerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents lblEbtSubcat As System.Windows.Forms.Label
    Friend WithEvents lblEbtCat As System.Windows.Forms.Label
    Friend WithEvents cboEbtSubcategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboEbtCategory As System.Windows.Forms.ComboBox
    Friend WithEvents dgvMAROverride As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents uccEffectiveDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnExcelExport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraCurrencyEditorColumn1 As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents UltraCurrencyEditorColumn2 As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents UltraCurrencyEditorColumn3 As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents UltraCurrencyEditorColumn4 As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents umeQuantityFilter As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblFilterQuantity As System.Windows.Forms.Label
    Friend WithEvents umeNewMARPrice As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblNewMARPrice As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PeerGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subcat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Flag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subcategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UPC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As WIC.Windows.Common.DataGridViewMaskedTextBoxColumn
    Friend WithEvents UnitOfMeasureCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CurrentMAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreviousMAR As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents CategoryMAR As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents AveragePrice As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents StandardDev As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents CalculationMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAROverride))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DateButton31 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblPeerGroup = New System.Windows.Forms.Label()
        Me.cboPeerGroups = New System.Windows.Forms.ComboBox()
        Me.lblEbtSubcat = New System.Windows.Forms.Label()
        Me.lblEbtCat = New System.Windows.Forms.Label()
        Me.cboEbtSubcategory = New System.Windows.Forms.ComboBox()
        Me.cboEbtCategory = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.dgvMAROverride = New System.Windows.Forms.DataGridView()
        Me.PeerGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subcat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Flag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subcategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UPC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New WIC.Windows.Common.DataGridViewMaskedTextBoxColumn()
        Me.UnitOfMeasureCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CurrentMAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreviousMAR = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.CategoryMAR = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.AveragePrice = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.StandardDev = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.CalculationMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.uccEffectiveDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.btnExcelExport = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFilterQuantity = New System.Windows.Forms.Label()
        Me.umeQuantityFilter = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UltraCurrencyEditorColumn1 = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.UltraCurrencyEditorColumn2 = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.UltraCurrencyEditorColumn3 = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.UltraCurrencyEditorColumn4 = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.umeNewMARPrice = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblNewMARPrice = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        CType(Me.dgvMAROverride, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.Location = New System.Drawing.Point(7, 18)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(61, 23)
        Me.lblPeerGroup.TabIndex = 0
        Me.lblPeerGroup.Text = "Peer Group"
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPeerGroups
        '
        Me.cboPeerGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeerGroups.Location = New System.Drawing.Point(68, 19)
        Me.cboPeerGroups.Name = "cboPeerGroups"
        Me.cboPeerGroups.Size = New System.Drawing.Size(214, 21)
        Me.cboPeerGroups.TabIndex = 1
        Me.cboPeerGroups.Tag = "BaseFoodCategory"
        '
        'lblEbtSubcat
        '
        Me.lblEbtSubcat.Location = New System.Drawing.Point(599, 18)
        Me.lblEbtSubcat.Name = "lblEbtSubcat"
        Me.lblEbtSubcat.Size = New System.Drawing.Size(68, 23)
        Me.lblEbtSubcat.TabIndex = 4
        Me.lblEbtSubcat.Text = "Subcategory"
        Me.lblEbtSubcat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEbtCat
        '
        Me.lblEbtCat.Location = New System.Drawing.Point(306, 19)
        Me.lblEbtCat.Name = "lblEbtCat"
        Me.lblEbtCat.Size = New System.Drawing.Size(50, 23)
        Me.lblEbtCat.TabIndex = 2
        Me.lblEbtCat.Text = "Category"
        Me.lblEbtCat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEbtSubcategory
        '
        Me.cboEbtSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEbtSubcategory.Location = New System.Drawing.Point(668, 18)
        Me.cboEbtSubcategory.Name = "cboEbtSubcategory"
        Me.cboEbtSubcategory.Size = New System.Drawing.Size(209, 21)
        Me.cboEbtSubcategory.TabIndex = 5
        Me.cboEbtSubcategory.Tag = "BaseFoodCategory"
        '
        'cboEbtCategory
        '
        Me.cboEbtCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEbtCategory.Location = New System.Drawing.Point(359, 19)
        Me.cboEbtCategory.Name = "cboEbtCategory"
        Me.cboEbtCategory.Size = New System.Drawing.Size(207, 21)
        Me.cboEbtCategory.TabIndex = 3
        Me.cboEbtCategory.Tag = "BaseFoodCategory"
        '
        'dgvMAROverride
        '
        Me.dgvMAROverride.AllowUserToAddRows = False
        Me.dgvMAROverride.AllowUserToDeleteRows = False
        Me.dgvMAROverride.AllowUserToResizeRows = False
        Me.dgvMAROverride.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMAROverride.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PeerGroup, Me.Cat, Me.Subcat, Me.Flag, Me.Subcategory, Me.UPC, Me.Description, Me.Quantity, Me.UnitOfMeasureCD, Me.Selected, Me.CurrentMAR, Me.PreviousMAR, Me.CategoryMAR, Me.AveragePrice, Me.StandardDev, Me.CalculationMethod})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMAROverride.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvMAROverride.Location = New System.Drawing.Point(10, 15)
        Me.dgvMAROverride.Name = "dgvMAROverride"
        Me.dgvMAROverride.RowHeadersVisible = False
        Me.dgvMAROverride.Size = New System.Drawing.Size(998, 310)
        Me.dgvMAROverride.StandardTab = True
        Me.dgvMAROverride.TabIndex = 0
        '
        'PeerGroup
        '
        Me.PeerGroup.DataPropertyName = "PeerGroup"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.PeerGroup.DefaultCellStyle = DataGridViewCellStyle27
        Me.PeerGroup.HeaderText = "PeerGroup"
        Me.PeerGroup.Name = "PeerGroup"
        Me.PeerGroup.ReadOnly = True
        Me.PeerGroup.Visible = False
        '
        'Cat
        '
        Me.Cat.DataPropertyName = "Cat"
        Me.Cat.HeaderText = "Cat"
        Me.Cat.Name = "Cat"
        Me.Cat.ReadOnly = True
        Me.Cat.Visible = False
        '
        'Subcat
        '
        Me.Subcat.DataPropertyName = "Subcat"
        Me.Subcat.HeaderText = "Subcat"
        Me.Subcat.Name = "Subcat"
        Me.Subcat.ReadOnly = True
        Me.Subcat.Visible = False
        '
        'Flag
        '
        Me.Flag.DataPropertyName = "Flag"
        Me.Flag.HeaderText = "Flag"
        Me.Flag.Name = "Flag"
        Me.Flag.ReadOnly = True
        Me.Flag.Visible = False
        '
        'Subcategory
        '
        Me.Subcategory.DataPropertyName = "SubcatDesc"
        Me.Subcategory.HeaderText = "Subcategory"
        Me.Subcategory.Name = "Subcategory"
        Me.Subcategory.ReadOnly = True
        Me.Subcategory.Width = 190
        '
        'UPC
        '
        Me.UPC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UPC.DataPropertyName = "UPC"
        Me.UPC.HeaderText = "UPC"
        Me.UPC.Name = "UPC"
        Me.UPC.ReadOnly = True
        Me.UPC.Width = 54
        '
        'Description
        '
        Me.Description.DataPropertyName = "UPCDescription"
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 185
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        Me.Quantity.HeaderText = "Qty"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Quantity.Width = 60
        '
        'UnitOfMeasureCD
        '
        Me.UnitOfMeasureCD.DataPropertyName = "UnitOfMeasureCD"
        Me.UnitOfMeasureCD.HeaderText = "UOM"
        Me.UnitOfMeasureCD.Name = "UnitOfMeasureCD"
        Me.UnitOfMeasureCD.ReadOnly = True
        Me.UnitOfMeasureCD.Width = 50
        '
        'Selected
        '
        Me.Selected.DataPropertyName = "Selected"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.NullValue = False
        Me.Selected.DefaultCellStyle = DataGridViewCellStyle31
        Me.Selected.FalseValue = "False"
        Me.Selected.HeaderText = "Selected"
        Me.Selected.Name = "Selected"
        Me.Selected.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Selected.TrueValue = "True"
        Me.Selected.Width = 40
        '
        'CurrentMAR
        '
        Me.CurrentMAR.DataPropertyName = "CurrentMAR"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.Format = "C2"
        DataGridViewCellStyle32.NullValue = "0"
        Me.CurrentMAR.DefaultCellStyle = DataGridViewCellStyle32
        Me.CurrentMAR.HeaderText = "Current MAR"
        Me.CurrentMAR.Name = "CurrentMAR"
        Me.CurrentMAR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CurrentMAR.Width = 80
        '
        'PreviousMAR
        '
        Me.PreviousMAR.DataPropertyName = "PreviousMAR"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "C2"
        DataGridViewCellStyle33.NullValue = "0"
        Me.PreviousMAR.DefaultCellStyle = DataGridViewCellStyle33
        Me.PreviousMAR.DefaultNewRowValue = CType(resources.GetObject("PreviousMAR.DefaultNewRowValue"), Object)
        Me.PreviousMAR.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.PreviousMAR.HeaderText = "Previous MAR"
        Me.PreviousMAR.MaskInput = Nothing
        Me.PreviousMAR.Name = "PreviousMAR"
        Me.PreviousMAR.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PreviousMAR.ReadOnly = True
        Me.PreviousMAR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PreviousMAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PreviousMAR.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.PreviousMAR.Width = 77
        '
        'CategoryMAR
        '
        Me.CategoryMAR.DataPropertyName = "CategoryMAR"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "C2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.CategoryMAR.DefaultCellStyle = DataGridViewCellStyle1
        Me.CategoryMAR.DefaultNewRowValue = CType(resources.GetObject("CategoryMAR.DefaultNewRowValue"), Object)
        Me.CategoryMAR.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.CategoryMAR.HeaderText = "Category MAR"
        Me.CategoryMAR.MaskInput = Nothing
        Me.CategoryMAR.Name = "CategoryMAR"
        Me.CategoryMAR.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CategoryMAR.ReadOnly = True
        Me.CategoryMAR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CategoryMAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CategoryMAR.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.CategoryMAR.Width = 78
        '
        'AveragePrice
        '
        Me.AveragePrice.DataPropertyName = "AveragePrice"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.AveragePrice.DefaultCellStyle = DataGridViewCellStyle2
        Me.AveragePrice.DefaultNewRowValue = CType(resources.GetObject("AveragePrice.DefaultNewRowValue"), Object)
        Me.AveragePrice.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.AveragePrice.HeaderText = "Average Price"
        Me.AveragePrice.MaskInput = Nothing
        Me.AveragePrice.Name = "AveragePrice"
        Me.AveragePrice.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AveragePrice.ReadOnly = True
        Me.AveragePrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AveragePrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AveragePrice.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.AveragePrice.Width = 78
        '
        'StandardDev
        '
        Me.StandardDev.DataPropertyName = "StandardDev"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.StandardDev.DefaultCellStyle = DataGridViewCellStyle3
        Me.StandardDev.DefaultNewRowValue = CType(resources.GetObject("StandardDev.DefaultNewRowValue"), Object)
        Me.StandardDev.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.StandardDev.HeaderText = "Standard Dev"
        Me.StandardDev.MaskInput = Nothing
        Me.StandardDev.Name = "StandardDev"
        Me.StandardDev.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.StandardDev.ReadOnly = True
        Me.StandardDev.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StandardDev.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.StandardDev.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.StandardDev.Width = 78
        '
        'CalculationMethod
        '
        Me.CalculationMethod.DataPropertyName = "CalculationMethod"
        Me.CalculationMethod.HeaderText = "Calculation Method"
        Me.CalculationMethod.Name = "CalculationMethod"
        Me.CalculationMethod.ReadOnly = True
        Me.CalculationMethod.Width = 135
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(493, 426)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Effective Date"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(841, 421)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(932, 421)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "&Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(DateButton31)
        Me.uccEffectiveDate.Format = "MM/dd/yyyy"
        Me.uccEffectiveDate.Location = New System.Drawing.Point(577, 421)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 23
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(84, 21)
        Me.uccEffectiveDate.TabIndex = 6
        Me.uccEffectiveDate.Tag = "EffectiveDate"
        Me.uccEffectiveDate.Value = New Date(2009, 1, 1, 0, 0, 0, 0)
        '
        'btnExcelExport
        '
        Me.btnExcelExport.Location = New System.Drawing.Point(67, 421)
        Me.btnExcelExport.Name = "btnExcelExport"
        Me.btnExcelExport.Size = New System.Drawing.Size(95, 23)
        Me.btnExcelExport.TabIndex = 2
        Me.btnExcelExport.Text = "&Export to Excel"
        Me.btnExcelExport.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFilterQuantity)
        Me.GroupBox1.Controls.Add(Me.umeQuantityFilter)
        Me.GroupBox1.Controls.Add(Me.lblPeerGroup)
        Me.GroupBox1.Controls.Add(Me.cboEbtCategory)
        Me.GroupBox1.Controls.Add(Me.cboEbtSubcategory)
        Me.GroupBox1.Controls.Add(Me.lblEbtCat)
        Me.GroupBox1.Controls.Add(Me.lblEbtSubcat)
        Me.GroupBox1.Controls.Add(Me.cboPeerGroups)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1018, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter Criteria"
        '
        'lblFilterQuantity
        '
        Me.lblFilterQuantity.Location = New System.Drawing.Point(896, 18)
        Me.lblFilterQuantity.Name = "lblFilterQuantity"
        Me.lblFilterQuantity.Size = New System.Drawing.Size(50, 23)
        Me.lblFilterQuantity.TabIndex = 6
        Me.lblFilterQuantity.Text = "Quantity"
        Me.lblFilterQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeQuantityFilter
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.umeQuantityFilter.Appearance = Appearance1
        Me.umeQuantityFilter.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeQuantityFilter.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeQuantityFilter.InputMask = "nnn.nn"
        Me.umeQuantityFilter.Location = New System.Drawing.Point(947, 19)
        Me.umeQuantityFilter.MaxValue = New Decimal(New Integer() {99999, 0, 0, 131072})
        Me.umeQuantityFilter.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.umeQuantityFilter.Name = "umeQuantityFilter"
        Me.umeQuantityFilter.NullText = ""
        Me.umeQuantityFilter.Size = New System.Drawing.Size(61, 20)
        Me.umeQuantityFilter.TabIndex = 7
        Me.umeQuantityFilter.Tag = "Quantity"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvMAROverride)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1080, 335)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MAR Prices"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "PeerGroup"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.HeaderText = "PeerGroup"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Cat"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cat"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Subcat"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Subcat"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Flag"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Flag"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "SubcatDesc"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Subcategory"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 185
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UPC"
        Me.DataGridViewTextBoxColumn6.HeaderText = "UPC"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "UPCDescription"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 185
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "PreviousMAR"
        DataGridViewCellStyle5.Format = "C2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn8.HeaderText = "Previous MAR"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "CategoryMAR"
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn9.HeaderText = "Category MAR"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 105
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "AveragePrice"
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn10.HeaderText = "Average Price"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "StandardDev"
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn11.HeaderText = "Standard Dev"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.Width = 77
        '
        'UltraCurrencyEditorColumn1
        '
        Me.UltraCurrencyEditorColumn1.DataPropertyName = "PreviousMAR"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "C2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.UltraCurrencyEditorColumn1.DefaultCellStyle = DataGridViewCellStyle28
        Me.UltraCurrencyEditorColumn1.DefaultNewRowValue = CType(resources.GetObject("UltraCurrencyEditorColumn1.DefaultNewRowValue"), Object)
        Me.UltraCurrencyEditorColumn1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.UltraCurrencyEditorColumn1.HeaderText = "Previous MAR"
        Me.UltraCurrencyEditorColumn1.MaskInput = Nothing
        Me.UltraCurrencyEditorColumn1.Name = "UltraCurrencyEditorColumn1"
        Me.UltraCurrencyEditorColumn1.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UltraCurrencyEditorColumn1.ReadOnly = True
        Me.UltraCurrencyEditorColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UltraCurrencyEditorColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UltraCurrencyEditorColumn1.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.UltraCurrencyEditorColumn1.Width = 77
        '
        'UltraCurrencyEditorColumn2
        '
        Me.UltraCurrencyEditorColumn2.DataPropertyName = "CategoryMAR"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "C2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.UltraCurrencyEditorColumn2.DefaultCellStyle = DataGridViewCellStyle29
        Me.UltraCurrencyEditorColumn2.DefaultNewRowValue = CType(resources.GetObject("UltraCurrencyEditorColumn2.DefaultNewRowValue"), Object)
        Me.UltraCurrencyEditorColumn2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.UltraCurrencyEditorColumn2.HeaderText = "Category MAR"
        Me.UltraCurrencyEditorColumn2.MaskInput = Nothing
        Me.UltraCurrencyEditorColumn2.Name = "UltraCurrencyEditorColumn2"
        Me.UltraCurrencyEditorColumn2.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UltraCurrencyEditorColumn2.ReadOnly = True
        Me.UltraCurrencyEditorColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UltraCurrencyEditorColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UltraCurrencyEditorColumn2.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.UltraCurrencyEditorColumn2.Width = 78
        '
        'UltraCurrencyEditorColumn3
        '
        Me.UltraCurrencyEditorColumn3.DataPropertyName = "AveragePrice"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "C2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.UltraCurrencyEditorColumn3.DefaultCellStyle = DataGridViewCellStyle30
        Me.UltraCurrencyEditorColumn3.DefaultNewRowValue = CType(resources.GetObject("UltraCurrencyEditorColumn3.DefaultNewRowValue"), Object)
        Me.UltraCurrencyEditorColumn3.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.UltraCurrencyEditorColumn3.HeaderText = "Average Price"
        Me.UltraCurrencyEditorColumn3.MaskInput = Nothing
        Me.UltraCurrencyEditorColumn3.Name = "UltraCurrencyEditorColumn3"
        Me.UltraCurrencyEditorColumn3.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UltraCurrencyEditorColumn3.ReadOnly = True
        Me.UltraCurrencyEditorColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UltraCurrencyEditorColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UltraCurrencyEditorColumn3.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.UltraCurrencyEditorColumn3.Width = 78
        '
        'UltraCurrencyEditorColumn4
        '
        Me.UltraCurrencyEditorColumn4.DataPropertyName = "StandardDev"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "C2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.UltraCurrencyEditorColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.UltraCurrencyEditorColumn4.DefaultNewRowValue = CType(resources.GetObject("UltraCurrencyEditorColumn4.DefaultNewRowValue"), Object)
        Me.UltraCurrencyEditorColumn4.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.UltraCurrencyEditorColumn4.HeaderText = "Standard Dev"
        Me.UltraCurrencyEditorColumn4.MaskInput = Nothing
        Me.UltraCurrencyEditorColumn4.Name = "UltraCurrencyEditorColumn4"
        Me.UltraCurrencyEditorColumn4.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UltraCurrencyEditorColumn4.ReadOnly = True
        Me.UltraCurrencyEditorColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UltraCurrencyEditorColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UltraCurrencyEditorColumn4.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.UltraCurrencyEditorColumn4.Width = 78
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CalculationMethod"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Calculation Method"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 135
        '
        'umeNewMARPrice
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.umeNewMARPrice.Appearance = Appearance2
        Me.umeNewMARPrice.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeNewMARPrice.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeNewMARPrice.InputMask = "$nnn.nn"
        Me.umeNewMARPrice.Location = New System.Drawing.Point(383, 424)
        Me.umeNewMARPrice.MaxValue = New Decimal(New Integer() {99999, 0, 0, 131072})
        Me.umeNewMARPrice.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.umeNewMARPrice.Name = "umeNewMARPrice"
        Me.umeNewMARPrice.NullText = ""
        Me.umeNewMARPrice.Size = New System.Drawing.Size(82, 20)
        Me.umeNewMARPrice.TabIndex = 4
        Me.umeNewMARPrice.Tag = "NewMARPrice"
        '
        'lblNewMARPrice
        '
        Me.lblNewMARPrice.Location = New System.Drawing.Point(293, 421)
        Me.lblNewMARPrice.Name = "lblNewMARPrice"
        Me.lblNewMARPrice.Size = New System.Drawing.Size(86, 23)
        Me.lblNewMARPrice.TabIndex = 3
        Me.lblNewMARPrice.Text = "New MAR Price"
        Me.lblNewMARPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(746, 421)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmMAROverride
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1042, 455)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblNewMARPrice)
        Me.Controls.Add(Me.umeNewMARPrice)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExcelExport)
        Me.Controls.Add(Me.uccEffectiveDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMAROverride"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Override MAR Prices"
        CType(Me.dgvMAROverride, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
