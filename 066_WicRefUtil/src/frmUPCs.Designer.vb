Partial Class frmUPCs
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuFoodItems As System.Windows.Forms.MainMenu
    Friend WithEvents grpFoodItems As System.Windows.Forms.GroupBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblUPC As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents tbDescription As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents miNationalUPCDatabase As System.Windows.Forms.MenuItem
    Friend WithEvents miImportUPCFile As System.Windows.Forms.MenuItem
    Friend WithEvents miExportUPCFile As System.Windows.Forms.MenuItem
    Friend WithEvents lblSubcategory As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblProductStatus As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboProductStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubcategory As System.Windows.Forms.ComboBox
    Friend WithEvents miExportUPCFileExcel As System.Windows.Forms.MenuItem
    Friend WithEvents chkUpdateMultiple As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnselectAll As System.Windows.Forms.Button
    Friend WithEvents dgvFoodItems As System.Windows.Forms.DataGridView
    Friend WithEvents miRestorePreviousVersion As System.Windows.Forms.MenuItem
    Friend WithEvents umeUPC As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents IsAllowable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IsPLU As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lbAPLType As System.Windows.Forms.ListBox
    Friend WithEvents lblAPLType As System.Windows.Forms.Label
    Friend WithEvents SelectItems As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UpcCd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpcDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitOfMeasureCd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Allowable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents StartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PLUIND As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents APLType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APLTypeText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents miSendUPCtoEBTSystem As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.mnuFoodItems = New System.Windows.Forms.MainMenu(Me.components)
        Me.grpFoodItems = New System.Windows.Forms.GroupBox
        Me.dgvFoodItems = New System.Windows.Forms.DataGridView
        Me.SelectItems = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.UpcCd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpcDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitOfMeasureCd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Allowable = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.StartDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EndDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PLUIND = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.APLTypeText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tbDescription = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblUPC = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.miNationalUPCDatabase = New System.Windows.Forms.MenuItem
        Me.miImportUPCFile = New System.Windows.Forms.MenuItem
        Me.miExportUPCFile = New System.Windows.Forms.MenuItem
        Me.miExportUPCFileExcel = New System.Windows.Forms.MenuItem
        Me.miRestorePreviousVersion = New System.Windows.Forms.MenuItem
        Me.miSendUPCtoEBTSystem = New System.Windows.Forms.MenuItem
        Me.lblSubcategory = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblProductStatus = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.cboProductStatus = New System.Windows.Forms.ComboBox
        Me.cboSubcategory = New System.Windows.Forms.ComboBox
        Me.chkUpdateMultiple = New System.Windows.Forms.CheckBox
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnUnselectAll = New System.Windows.Forms.Button
        Me.umeUPC = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lbAPLType = New System.Windows.Forms.ListBox
        Me.lblAPLType = New System.Windows.Forms.Label
        Me.grpFoodItems.SuspendLayout()
        CType(Me.dgvFoodItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFoodItems
        '
        Me.grpFoodItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grpFoodItems.Controls.Add(Me.dgvFoodItems)
        Me.grpFoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodItems.Location = New System.Drawing.Point(6, 148)
        Me.grpFoodItems.Name = "grpFoodItems"
        Me.grpFoodItems.Size = New System.Drawing.Size(864, 384)
        Me.grpFoodItems.TabIndex = 0
        Me.grpFoodItems.TabStop = False
        Me.grpFoodItems.Text = "UPCs"
        '
        'dgvFoodItems
        '
        Me.dgvFoodItems.AllowUserToAddRows = False
        Me.dgvFoodItems.AllowUserToDeleteRows = False
        Me.dgvFoodItems.AllowUserToResizeRows = False
        Me.dgvFoodItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgvFoodItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelectItems, Me.UpcCd, Me.UpcDescription, Me.Quantity, Me.UnitOfMeasureCd, Me.Allowable, Me.StartDate, Me.EndDate, Me.PLUIND, Me.APLTypeText})
        Me.dgvFoodItems.Location = New System.Drawing.Point(8, 16)
        Me.dgvFoodItems.MultiSelect = False
        Me.dgvFoodItems.Name = "dgvFoodItems"
        Me.dgvFoodItems.RowHeadersVisible = False
        Me.dgvFoodItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFoodItems.Size = New System.Drawing.Size(848, 352)
        Me.dgvFoodItems.TabIndex = 1
        '
        'SelectItems
        '
        Me.SelectItems.DataPropertyName = "SelectItems"
        Me.SelectItems.FalseValue = ""
        Me.SelectItems.HeaderText = "Select Items"
        Me.SelectItems.Name = "SelectItems"
        Me.SelectItems.TrueValue = ""
        Me.SelectItems.Visible = False
        Me.SelectItems.Width = 75
        '
        'UpcCd
        '
        Me.UpcCd.DataPropertyName = "UpcCd"
        Me.UpcCd.HeaderText = "UPC"
        Me.UpcCd.Name = "UpcCd"
        Me.UpcCd.ReadOnly = True
        Me.UpcCd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.UpcCd.Width = 125
        '
        'UpcDescription
        '
        Me.UpcDescription.DataPropertyName = "UpcDescription"
        Me.UpcDescription.HeaderText = "Description"
        Me.UpcDescription.Name = "UpcDescription"
        Me.UpcDescription.ReadOnly = True
        Me.UpcDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.UpcDescription.Width = 340
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle1
        Me.Quantity.HeaderText = "Units"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Quantity.Width = 50
        '
        'UnitOfMeasureCd
        '
        Me.UnitOfMeasureCd.DataPropertyName = "UnitOfMeasureCd"
        Me.UnitOfMeasureCd.HeaderText = "UOM"
        Me.UnitOfMeasureCd.Name = "UnitOfMeasureCd"
        Me.UnitOfMeasureCd.ReadOnly = True
        Me.UnitOfMeasureCd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.UnitOfMeasureCd.Width = 60
        '
        'Allowable
        '
        Me.Allowable.DataPropertyName = "Allowable"
        Me.Allowable.HeaderText = "Allowable"
        Me.Allowable.Name = "Allowable"
        Me.Allowable.ReadOnly = True
        Me.Allowable.Width = 60
        '
        'StartDate
        '
        Me.StartDate.DataPropertyName = "StartDate"
        Me.StartDate.HeaderText = "Start"
        Me.StartDate.Name = "StartDate"
        Me.StartDate.ReadOnly = True
        Me.StartDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.StartDate.Width = 70
        '
        'EndDate
        '
        Me.EndDate.DataPropertyName = "EndDate"
        Me.EndDate.HeaderText = "End"
        Me.EndDate.Name = "EndDate"
        Me.EndDate.ReadOnly = True
        Me.EndDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.EndDate.Width = 70
        '
        'PLUIND
        '
        Me.PLUIND.DataPropertyName = "PLUIND"
        Me.PLUIND.HeaderText = "Is PLU"
        Me.PLUIND.Name = "PLUIND"
        Me.PLUIND.ReadOnly = True
        Me.PLUIND.Width = 50
        '
        'APLTypeText
        '
        Me.APLTypeText.DataPropertyName = "APLTypeText"
        Me.APLTypeText.HeaderText = "APL Type"
        Me.APLTypeText.Name = "APLTypeText"
        Me.APLTypeText.ReadOnly = True
        Me.APLTypeText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(170, 538)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(789, 538)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(75, 538)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(268, 538)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'tbDescription
        '
        Me.tbDescription.Location = New System.Drawing.Point(152, 34)
        Me.tbDescription.MaxLength = 40
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(208, 20)
        Me.tbDescription.TabIndex = 6
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(416, 16)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 7
        Me.btnSearch.Text = "&Search"
        '
        'lblUPC
        '
        Me.lblUPC.Location = New System.Drawing.Point(32, 7)
        Me.lblUPC.Name = "lblUPC"
        Me.lblUPC.Size = New System.Drawing.Size(100, 23)
        Me.lblUPC.TabIndex = 8
        Me.lblUPC.Text = "UPC"
        Me.lblUPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(32, 33)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(100, 23)
        Me.lblDescription.TabIndex = 9
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miNationalUPCDatabase})
        '
        'miNationalUPCDatabase
        '
        Me.miNationalUPCDatabase.Index = 0
        Me.miNationalUPCDatabase.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miImportUPCFile, Me.miExportUPCFile, Me.miExportUPCFileExcel, Me.miRestorePreviousVersion, Me.miSendUPCtoEBTSystem})
        Me.miNationalUPCDatabase.Text = "EBT &UPC Actions"
        '
        'miImportUPCFile
        '
        Me.miImportUPCFile.Index = 0
        Me.miImportUPCFile.Text = "&Import National UPC File"
        '
        'miExportUPCFile
        '
        Me.miExportUPCFile.Index = 1
        Me.miExportUPCFile.Text = "Export &National UPC Text File"
        '
        'miExportUPCFileExcel
        '
        Me.miExportUPCFileExcel.Index = 2
        Me.miExportUPCFileExcel.Text = "Export National UPC &Excel File"
        '
        'miRestorePreviousVersion
        '
        Me.miRestorePreviousVersion.Index = 3
        Me.miRestorePreviousVersion.Text = "&Restore Previous UPC Version"
        '
        'miSendUPCtoEBTSystem
        '
        Me.miSendUPCtoEBTSystem.Index = 4
        Me.miSendUPCtoEBTSystem.Text = "Send UPC &File to EBT System"
        '
        'lblSubcategory
        '
        Me.lblSubcategory.Location = New System.Drawing.Point(497, 33)
        Me.lblSubcategory.Name = "lblSubcategory"
        Me.lblSubcategory.Size = New System.Drawing.Size(100, 23)
        Me.lblSubcategory.TabIndex = 13
        Me.lblSubcategory.Text = "Subcategory"
        Me.lblSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(497, 7)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(100, 23)
        Me.lblCategory.TabIndex = 12
        Me.lblCategory.Text = "Category"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductStatus
        '
        Me.lblProductStatus.Location = New System.Drawing.Point(497, 59)
        Me.lblProductStatus.Name = "lblProductStatus"
        Me.lblProductStatus.Size = New System.Drawing.Size(100, 23)
        Me.lblProductStatus.TabIndex = 15
        Me.lblProductStatus.Text = "Product Status"
        Me.lblProductStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(617, 8)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(218, 21)
        Me.cboCategory.TabIndex = 8
        '
        'cboProductStatus
        '
        Me.cboProductStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProductStatus.FormattingEnabled = True
        Me.cboProductStatus.Location = New System.Drawing.Point(617, 60)
        Me.cboProductStatus.Name = "cboProductStatus"
        Me.cboProductStatus.Size = New System.Drawing.Size(218, 21)
        Me.cboProductStatus.TabIndex = 10
        '
        'cboSubcategory
        '
        Me.cboSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubcategory.FormattingEnabled = True
        Me.cboSubcategory.Location = New System.Drawing.Point(617, 34)
        Me.cboSubcategory.Name = "cboSubcategory"
        Me.cboSubcategory.Size = New System.Drawing.Size(218, 21)
        Me.cboSubcategory.TabIndex = 9
        '
        'chkUpdateMultiple
        '
        Me.chkUpdateMultiple.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUpdateMultiple.AutoSize = True
        Me.chkUpdateMultiple.Location = New System.Drawing.Point(416, 544)
        Me.chkUpdateMultiple.Name = "chkUpdateMultiple"
        Me.chkUpdateMultiple.Size = New System.Drawing.Size(128, 17)
        Me.chkUpdateMultiple.TabIndex = 12
        Me.chkUpdateMultiple.Text = "Update Multiple Items"
        Me.chkUpdateMultiple.UseVisualStyleBackColor = True
        Me.chkUpdateMultiple.Visible = False
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectAll.Location = New System.Drawing.Point(550, 538)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 13
        Me.btnSelectAll.Text = "Se&lect All"
        Me.btnSelectAll.Visible = False
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnselectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUnselectAll.Location = New System.Drawing.Point(644, 538)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnUnselectAll.TabIndex = 14
        Me.btnUnselectAll.Text = "&Unselect All"
        Me.btnUnselectAll.Visible = False
        '
        'umeUPC
        '
        Appearance4.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance4.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeUPC.Appearance = Appearance4
        Me.umeUPC.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeUPC.InputMask = "99999999999999999999"
        Me.umeUPC.Location = New System.Drawing.Point(152, 8)
        Me.umeUPC.Name = "umeUPC"
        Me.umeUPC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeUPC.Size = New System.Drawing.Size(208, 20)
        Me.umeUPC.TabIndex = 5
        '
        'lbAPLType
        '
        Me.lbAPLType.FormattingEnabled = True
        Me.lbAPLType.Location = New System.Drawing.Point(617, 88)
        Me.lbAPLType.Name = "lbAPLType"
        Me.lbAPLType.Size = New System.Drawing.Size(218, 56)
        Me.lbAPLType.TabIndex = 11
        '
        'lblAPLType
        '
        Me.lblAPLType.AutoSize = True
        Me.lblAPLType.Location = New System.Drawing.Point(543, 88)
        Me.lblAPLType.Name = "lblAPLType"
        Me.lblAPLType.Size = New System.Drawing.Size(54, 13)
        Me.lblAPLType.TabIndex = 17
        Me.lblAPLType.Text = "APL Type"
        '
        'frmUPCs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(882, 582)
        Me.Controls.Add(Me.lblAPLType)
        Me.Controls.Add(Me.lbAPLType)
        Me.Controls.Add(Me.umeUPC)
        Me.Controls.Add(Me.btnUnselectAll)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.chkUpdateMultiple)
        Me.Controls.Add(Me.cboSubcategory)
        Me.Controls.Add(Me.cboProductStatus)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.lblProductStatus)
        Me.Controls.Add(Me.lblSubcategory)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblUPC)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.tbDescription)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpFoodItems)
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Food_Items_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(890, 620)
        Me.Name = "frmUPCs"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UPC List"
        Me.grpFoodItems.ResumeLayout(False)
        CType(Me.dgvFoodItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
