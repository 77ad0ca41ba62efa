Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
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
		Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.utpPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.pnlAddEdit = New System.Windows.Forms.Panel
		Me.tblLayout = New System.Windows.Forms.TableLayoutPanel
		Me.grpAddresses = New System.Windows.Forms.GroupBox
		Me.dgvAddresses = New WIC.Windows.Common.EditableDataGridView
		Me.colAddressEdit = New System.Windows.Forms.DataGridViewButtonColumn
		Me.colAddressCrossRefID = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddressType = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddressTypeDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddress1 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddress2 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddressCity = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddressCounty = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddressState = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colAddressZip = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.pnlOwner = New System.Windows.Forms.Panel
		Me.lblOwnershipTypeVal = New System.Windows.Forms.Label
		Me.lblOwnershipType = New System.Windows.Forms.Label
		Me.grpOwner = New System.Windows.Forms.GroupBox
		Me.btnEditOwner = New System.Windows.Forms.Button
		Me.cboOwner = New System.Windows.Forms.ComboBox
		Me.grpAuthorizedAgent = New System.Windows.Forms.GroupBox
		Me.btnAddContact = New System.Windows.Forms.Button
		Me.dgvContacts = New WIC.Windows.Common.EditableDataGridView
		Me.colContactEdit = New System.Windows.Forms.DataGridViewButtonColumn
		Me.colContactDelete = New System.Windows.Forms.DataGridViewButtonColumn
		Me.colContactCrossRefID = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colContactType = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colContactTypeDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colSalutation = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colTelephone = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.umeFaxNumber = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
		Me.umeTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
		Me.txtEmailAddress = New WIC.Windows.Common.MaskableTextBox
		Me.lblFaxNumber = New System.Windows.Forms.Label
		Me.lblEmailAddress = New System.Windows.Forms.Label
		Me.lblTelephone = New System.Windows.Forms.Label
		Me.lblVendorId = New System.Windows.Forms.Label
		Me.txtVendorName = New System.Windows.Forms.TextBox
		Me.lblStatusTxt = New System.Windows.Forms.Label
		Me.btnPrintProfile = New System.Windows.Forms.Button
		Me.lblContractEndDateVal = New System.Windows.Forms.Label
		Me.lblContractEndDate = New System.Windows.Forms.Label
		Me.lblContractStartDateVal = New System.Windows.Forms.Label
		Me.lblContractStartDateTxt = New System.Windows.Forms.Label
		Me.lblStampNumberVal = New System.Windows.Forms.Label
		Me.lblStampNumberTxt = New System.Windows.Forms.Label
		Me.lblStatusVal = New System.Windows.Forms.Label
		Me.utpPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.CtlStoreInfo = New WIC.Windows.Vendor.ctlStoreInfo
		Me.utpPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.lblAPLType = New System.Windows.Forms.Label
		Me.cbAPLType = New System.Windows.Forms.ComboBox
		Me.txtDirections = New System.Windows.Forms.TextBox
		Me.lblDirectionsToTheStore = New System.Windows.Forms.Label
		Me.lstSharedLocalClinics = New System.Windows.Forms.ListBox
		Me.lstOtherWICPrograms = New System.Windows.Forms.ListBox
		Me.lblOtherWicProgramsServed = New System.Windows.Forms.Label
		Me.lstSharedAgencies = New System.Windows.Forms.ListBox
		Me.lblSharedLocalClinics = New System.Windows.Forms.Label
		Me.grpPharmacyWholesaler = New System.Windows.Forms.GroupBox
		Me.btnEditPharmacyWholesaler = New System.Windows.Forms.Button
		Me.btnAddPharmacyWholesaler = New System.Windows.Forms.Button
		Me.cboPharmacyWholesaler = New System.Windows.Forms.ComboBox
		Me.lblPrimaryAgency = New System.Windows.Forms.Label
		Me.cboPrimaryAgency = New System.Windows.Forms.ComboBox
		Me.cboStaffMembersAssigned = New System.Windows.Forms.ComboBox
		Me.cboPeerGroup = New System.Windows.Forms.ComboBox
		Me.grpFormulaWholesaler = New System.Windows.Forms.GroupBox
		Me.btnEditFormulaWholesaler = New System.Windows.Forms.Button
		Me.cboFormulaWholesaler = New System.Windows.Forms.ComboBox
		Me.btnAddFormulaWholesaler = New System.Windows.Forms.Button
		Me.grpMilkWholesaler = New System.Windows.Forms.GroupBox
		Me.btnEditMilkWholesaler = New System.Windows.Forms.Button
		Me.cboMilkWholesaler = New System.Windows.Forms.ComboBox
		Me.btnAddMilkWholesaler = New System.Windows.Forms.Button
		Me.grpPrimaryGroceryWholesaler = New System.Windows.Forms.GroupBox
		Me.cboGroceryWholesaler = New System.Windows.Forms.ComboBox
		Me.btnEditGroceryWholesaler = New System.Windows.Forms.Button
		Me.btnAddGroceryWholesaler = New System.Windows.Forms.Button
		Me.lblPeerGroup = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.utcDemographics = New Infragistics.Win.UltraWinTabControl.UltraTabControl
		Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewButtonColumn2 = New System.Windows.Forms.DataGridViewButtonColumn
		Me.DataGridViewButtonColumn3 = New System.Windows.Forms.DataGridViewButtonColumn
		Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.utpPage1.SuspendLayout()
		Me.tblLayout.SuspendLayout()
		Me.grpAddresses.SuspendLayout()
		CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlOwner.SuspendLayout()
		Me.grpOwner.SuspendLayout()
		Me.grpAuthorizedAgent.SuspendLayout()
		CType(Me.dgvContacts, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.utpPage2.SuspendLayout()
		Me.utpPage3.SuspendLayout()
		Me.grpPharmacyWholesaler.SuspendLayout()
		Me.grpFormulaWholesaler.SuspendLayout()
		Me.grpMilkWholesaler.SuspendLayout()
		Me.grpPrimaryGroceryWholesaler.SuspendLayout()
		CType(Me.utcDemographics, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.utcDemographics.SuspendLayout()
		Me.SuspendLayout()
		'
		'utpPage1
		'
		Me.utpPage1.Controls.Add(Me.pnlAddEdit)
		Me.utpPage1.Controls.Add(Me.tblLayout)
		Me.utpPage1.Controls.Add(Me.umeFaxNumber)
		Me.utpPage1.Controls.Add(Me.umeTelephoneNumber)
		Me.utpPage1.Controls.Add(Me.txtEmailAddress)
		Me.utpPage1.Controls.Add(Me.lblFaxNumber)
		Me.utpPage1.Controls.Add(Me.lblEmailAddress)
		Me.utpPage1.Controls.Add(Me.lblTelephone)
		Me.utpPage1.Controls.Add(Me.lblVendorId)
		Me.utpPage1.Controls.Add(Me.txtVendorName)
		Me.utpPage1.Controls.Add(Me.lblStatusTxt)
		Me.utpPage1.Controls.Add(Me.btnPrintProfile)
		Me.utpPage1.Controls.Add(Me.lblContractEndDateVal)
		Me.utpPage1.Controls.Add(Me.lblContractEndDate)
		Me.utpPage1.Controls.Add(Me.lblContractStartDateVal)
		Me.utpPage1.Controls.Add(Me.lblContractStartDateTxt)
		Me.utpPage1.Controls.Add(Me.lblStampNumberVal)
		Me.utpPage1.Controls.Add(Me.lblStampNumberTxt)
		Me.utpPage1.Controls.Add(Me.lblStatusVal)
		Me.utpPage1.Location = New System.Drawing.Point(-10000, -10000)
		Me.utpPage1.Name = "utpPage1"
		Me.utpPage1.Size = New System.Drawing.Size(774, 524)
		'
		'pnlAddEdit
		'
		Me.pnlAddEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.pnlAddEdit.Location = New System.Drawing.Point(200, 10)
		Me.pnlAddEdit.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlAddEdit.Name = "pnlAddEdit"
		Me.pnlAddEdit.Size = New System.Drawing.Size(0, 0)
		Me.pnlAddEdit.TabIndex = 9
		Me.pnlAddEdit.Visible = False
		'
		'tblLayout
		'
		Me.tblLayout.AutoSize = True
		Me.tblLayout.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.tblLayout.BackColor = System.Drawing.Color.Transparent
		Me.tblLayout.ColumnCount = 1
		Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.tblLayout.Controls.Add(Me.grpAddresses, 0, 0)
		Me.tblLayout.Controls.Add(Me.pnlOwner, 0, 1)
		Me.tblLayout.Controls.Add(Me.grpAuthorizedAgent, 0, 2)
		Me.tblLayout.Location = New System.Drawing.Point(15, 82)
		Me.tblLayout.Margin = New System.Windows.Forms.Padding(0)
		Me.tblLayout.Name = "tblLayout"
		Me.tblLayout.RowCount = 2
		Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
		Me.tblLayout.Size = New System.Drawing.Size(716, 352)
		Me.tblLayout.TabIndex = 8
		'
		'grpAddresses
		'
		Me.grpAddresses.BackColor = System.Drawing.Color.Transparent
		Me.grpAddresses.Controls.Add(Me.dgvAddresses)
		Me.grpAddresses.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grpAddresses.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpAddresses.Location = New System.Drawing.Point(3, 3)
		Me.grpAddresses.Name = "grpAddresses"
		Me.grpAddresses.Size = New System.Drawing.Size(710, 116)
		Me.grpAddresses.TabIndex = 1
		Me.grpAddresses.TabStop = False
		Me.grpAddresses.Text = "Addresses"
		'
		'dgvAddresses
		'
		Me.dgvAddresses.AllowUserToAddRows = False
		Me.dgvAddresses.AllowUserToDeleteRows = False
		Me.dgvAddresses.AllowUserToResizeColumns = True
		Me.dgvAddresses.BackgroundColor = System.Drawing.SystemColors.Window
		Me.dgvAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvAddresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAddressEdit, Me.colAddressCrossRefID, Me.colAddressType, Me.colAddressTypeDesc, Me.colAddress1, Me.colAddress2, Me.colAddressCity, Me.colAddressCounty, Me.colAddressState, Me.colAddressZip})
		Me.dgvAddresses.EditColor = System.Drawing.SystemColors.Window
		Me.dgvAddresses.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
		Me.dgvAddresses.Location = New System.Drawing.Point(16, 16)
		Me.dgvAddresses.Margin = New System.Windows.Forms.Padding(0)
		Me.dgvAddresses.Name = "dgvAddresses"
		Me.dgvAddresses.ReadOnly = True
		Me.dgvAddresses.RowTemplate.Height = 20
		Me.dgvAddresses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.dgvAddresses.Size = New System.Drawing.Size(678, 89)
		Me.dgvAddresses.TabIndex = 0
		Me.dgvAddresses.Tag = "Addresses"
		'
		'colAddressEdit
		'
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressEdit.DefaultCellStyle = DataGridViewCellStyle1
		Me.colAddressEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.colAddressEdit.HeaderText = ""
		Me.colAddressEdit.Name = "colAddressEdit"
		Me.colAddressEdit.ReadOnly = True
		Me.colAddressEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressEdit.Text = "Edit"
		Me.colAddressEdit.UseColumnTextForButtonValue = True
		Me.colAddressEdit.Width = 50
		'
		'colAddressCrossRefID
		'
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressCrossRefID.DefaultCellStyle = DataGridViewCellStyle2
		Me.colAddressCrossRefID.HeaderText = "CrossRefID"
		Me.colAddressCrossRefID.Name = "colAddressCrossRefID"
		Me.colAddressCrossRefID.ReadOnly = True
		Me.colAddressCrossRefID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressCrossRefID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddressCrossRefID.Visible = False
		'
		'colAddressType
		'
		DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressType.DefaultCellStyle = DataGridViewCellStyle3
		Me.colAddressType.HeaderText = "Type Code"
		Me.colAddressType.MaxInputLength = 50
		Me.colAddressType.Name = "colAddressType"
		Me.colAddressType.ReadOnly = True
		Me.colAddressType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddressType.Visible = False
		'
		'colAddressTypeDesc
		'
		DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressTypeDesc.DefaultCellStyle = DataGridViewCellStyle4
		Me.colAddressTypeDesc.HeaderText = "Type"
		Me.colAddressTypeDesc.Name = "colAddressTypeDesc"
		Me.colAddressTypeDesc.ReadOnly = True
		Me.colAddressTypeDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressTypeDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddressTypeDesc.Width = 55
		'
		'colAddress1
		'
		DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddress1.DefaultCellStyle = DataGridViewCellStyle5
		Me.colAddress1.HeaderText = "Address 1"
		Me.colAddress1.Name = "colAddress1"
		Me.colAddress1.ReadOnly = True
		Me.colAddress1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddress1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddress1.Width = 150
		'
		'colAddress2
		'
		DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddress2.DefaultCellStyle = DataGridViewCellStyle6
		Me.colAddress2.HeaderText = "Address 2"
		Me.colAddress2.Name = "colAddress2"
		Me.colAddress2.ReadOnly = True
		Me.colAddress2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddress2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'colAddressCity
		'
		DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressCity.DefaultCellStyle = DataGridViewCellStyle7
		Me.colAddressCity.HeaderText = "City"
		Me.colAddressCity.Name = "colAddressCity"
		Me.colAddressCity.ReadOnly = True
		Me.colAddressCity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressCity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'colAddressCounty
		'
		DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressCounty.DefaultCellStyle = DataGridViewCellStyle8
		Me.colAddressCounty.HeaderText = "County"
		Me.colAddressCounty.Name = "colAddressCounty"
		Me.colAddressCounty.ReadOnly = True
		Me.colAddressCounty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressCounty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddressCounty.Width = 95
		'
		'colAddressState
		'
		DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressState.DefaultCellStyle = DataGridViewCellStyle9
		Me.colAddressState.HeaderText = "State"
		Me.colAddressState.Name = "colAddressState"
		Me.colAddressState.ReadOnly = True
		Me.colAddressState.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressState.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddressState.Width = 50
		'
		'colAddressZip
		'
		DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colAddressZip.DefaultCellStyle = DataGridViewCellStyle10
		Me.colAddressZip.HeaderText = "ZIP"
		Me.colAddressZip.Name = "colAddressZip"
		Me.colAddressZip.ReadOnly = True
		Me.colAddressZip.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colAddressZip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colAddressZip.Width = 75
		'
		'pnlOwner
		'
		Me.pnlOwner.AutoSize = True
		Me.pnlOwner.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.pnlOwner.Controls.Add(Me.lblOwnershipTypeVal)
		Me.pnlOwner.Controls.Add(Me.lblOwnershipType)
		Me.pnlOwner.Controls.Add(Me.grpOwner)
		Me.pnlOwner.Location = New System.Drawing.Point(3, 125)
		Me.pnlOwner.Name = "pnlOwner"
		Me.pnlOwner.Size = New System.Drawing.Size(708, 53)
		Me.pnlOwner.TabIndex = 2
		'
		'lblOwnershipTypeVal
		'
		Me.lblOwnershipTypeVal.BackColor = System.Drawing.Color.Transparent
		Me.lblOwnershipTypeVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblOwnershipTypeVal.Location = New System.Drawing.Point(121, 19)
		Me.lblOwnershipTypeVal.Name = "lblOwnershipTypeVal"
		Me.lblOwnershipTypeVal.Size = New System.Drawing.Size(181, 23)
		Me.lblOwnershipTypeVal.TabIndex = 20
		Me.lblOwnershipTypeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblOwnershipType
		'
		Me.lblOwnershipType.BackColor = System.Drawing.Color.Transparent
		Me.lblOwnershipType.Location = New System.Drawing.Point(28, 19)
		Me.lblOwnershipType.Name = "lblOwnershipType"
		Me.lblOwnershipType.Size = New System.Drawing.Size(88, 23)
		Me.lblOwnershipType.TabIndex = 0
		Me.lblOwnershipType.Text = "Ownership Type"
		Me.lblOwnershipType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpOwner
		'
		Me.grpOwner.BackColor = System.Drawing.Color.Transparent
		Me.grpOwner.Controls.Add(Me.btnEditOwner)
		Me.grpOwner.Controls.Add(Me.cboOwner)
		Me.grpOwner.Location = New System.Drawing.Point(318, 2)
		Me.grpOwner.Name = "grpOwner"
		Me.grpOwner.Size = New System.Drawing.Size(387, 48)
		Me.grpOwner.TabIndex = 2
		Me.grpOwner.TabStop = False
		Me.grpOwner.Text = "Owner"
		'
		'btnEditOwner
		'
		Me.btnEditOwner.BackColor = System.Drawing.SystemColors.Control
		Me.btnEditOwner.Enabled = False
		Me.btnEditOwner.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnEditOwner.Location = New System.Drawing.Point(300, 16)
		Me.btnEditOwner.Name = "btnEditOwner"
		Me.btnEditOwner.Size = New System.Drawing.Size(75, 23)
		Me.btnEditOwner.TabIndex = 1
		Me.btnEditOwner.Text = "&Edit"
		Me.btnEditOwner.UseVisualStyleBackColor = False
		'
		'cboOwner
		'
		Me.cboOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboOwner.ItemHeight = 14
		Me.cboOwner.Location = New System.Drawing.Point(16, 16)
		Me.cboOwner.Name = "cboOwner"
		Me.cboOwner.Size = New System.Drawing.Size(280, 21)
		Me.cboOwner.TabIndex = 0
		Me.cboOwner.Tag = "Owner"
		'
		'grpAuthorizedAgent
		'
		Me.grpAuthorizedAgent.BackColor = System.Drawing.Color.Transparent
		Me.grpAuthorizedAgent.Controls.Add(Me.btnAddContact)
		Me.grpAuthorizedAgent.Controls.Add(Me.dgvContacts)
		Me.grpAuthorizedAgent.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grpAuthorizedAgent.Location = New System.Drawing.Point(3, 184)
		Me.grpAuthorizedAgent.Name = "grpAuthorizedAgent"
		Me.grpAuthorizedAgent.Size = New System.Drawing.Size(710, 165)
		Me.grpAuthorizedAgent.TabIndex = 3
		Me.grpAuthorizedAgent.TabStop = False
		Me.grpAuthorizedAgent.Text = "Contacts"
		'
		'btnAddContact
		'
		Me.btnAddContact.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAddContact.Location = New System.Drawing.Point(572, 136)
		Me.btnAddContact.Name = "btnAddContact"
		Me.btnAddContact.Size = New System.Drawing.Size(122, 23)
		Me.btnAddContact.TabIndex = 1
		Me.btnAddContact.Text = "&Add Authorized Agent"
		Me.btnAddContact.UseVisualStyleBackColor = True
		'
		'dgvContacts
		'
		Me.dgvContacts.AllowUserToAddRows = False
		Me.dgvContacts.AllowUserToDeleteRows = False
		Me.dgvContacts.AllowUserToResizeColumns = True
		Me.dgvContacts.BackgroundColor = System.Drawing.SystemColors.Window
		Me.dgvContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvContacts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colContactEdit, Me.colContactDelete, Me.colContactCrossRefID, Me.colContactType, Me.colContactTypeDesc, Me.colTitle, Me.colSalutation, Me.colFirstName, Me.colLastName, Me.colTelephone, Me.colEmail})
		Me.dgvContacts.EditColor = System.Drawing.SystemColors.Window
		Me.dgvContacts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
		Me.dgvContacts.Location = New System.Drawing.Point(16, 16)
		Me.dgvContacts.Margin = New System.Windows.Forms.Padding(0)
		Me.dgvContacts.Name = "dgvContacts"
		Me.dgvContacts.ReadOnly = True
		Me.dgvContacts.RowTemplate.Height = 20
		Me.dgvContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.dgvContacts.Size = New System.Drawing.Size(678, 116)
		Me.dgvContacts.TabIndex = 0
		'
		'colContactEdit
		'
		DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colContactEdit.DefaultCellStyle = DataGridViewCellStyle11
		Me.colContactEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.colContactEdit.HeaderText = ""
		Me.colContactEdit.Name = "colContactEdit"
		Me.colContactEdit.ReadOnly = True
		Me.colContactEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colContactEdit.Text = "Edit"
		Me.colContactEdit.UseColumnTextForButtonValue = True
		Me.colContactEdit.Width = 50
		'
		'colContactDelete
		'
		DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colContactDelete.DefaultCellStyle = DataGridViewCellStyle12
		Me.colContactDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.colContactDelete.HeaderText = ""
		Me.colContactDelete.Name = "colContactDelete"
		Me.colContactDelete.ReadOnly = True
		Me.colContactDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colContactDelete.Text = "Delete"
		Me.colContactDelete.UseColumnTextForButtonValue = True
		Me.colContactDelete.Width = 50
		'
		'colContactCrossRefID
		'
		DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colContactCrossRefID.DefaultCellStyle = DataGridViewCellStyle13
		Me.colContactCrossRefID.HeaderText = "CrossRefID"
		Me.colContactCrossRefID.Name = "colContactCrossRefID"
		Me.colContactCrossRefID.ReadOnly = True
		Me.colContactCrossRefID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colContactCrossRefID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colContactCrossRefID.Visible = False
		'
		'colContactType
		'
		DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colContactType.DefaultCellStyle = DataGridViewCellStyle14
		Me.colContactType.HeaderText = "Type Code"
		Me.colContactType.MaxInputLength = 50
		Me.colContactType.Name = "colContactType"
		Me.colContactType.ReadOnly = True
		Me.colContactType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colContactType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colContactType.Visible = False
		'
		'colContactTypeDesc
		'
		DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colContactTypeDesc.DefaultCellStyle = DataGridViewCellStyle15
		Me.colContactTypeDesc.HeaderText = "Type"
		Me.colContactTypeDesc.Name = "colContactTypeDesc"
		Me.colContactTypeDesc.ReadOnly = True
		Me.colContactTypeDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colContactTypeDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colContactTypeDesc.Width = 95
		'
		'colTitle
		'
		DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colTitle.DefaultCellStyle = DataGridViewCellStyle16
		Me.colTitle.HeaderText = "Title"
		Me.colTitle.Name = "colTitle"
		Me.colTitle.ReadOnly = True
		Me.colTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'colSalutation
		'
		DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colSalutation.DefaultCellStyle = DataGridViewCellStyle17
		Me.colSalutation.HeaderText = "Salutation"
		Me.colSalutation.Name = "colSalutation"
		Me.colSalutation.ReadOnly = True
		Me.colSalutation.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colSalutation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colSalutation.Width = 60
		'
		'colFirstName
		'
		DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colFirstName.DefaultCellStyle = DataGridViewCellStyle18
		Me.colFirstName.HeaderText = "First Name"
		Me.colFirstName.Name = "colFirstName"
		Me.colFirstName.ReadOnly = True
		Me.colFirstName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colFirstName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colFirstName.Width = 160
		'
		'colLastName
		'
		DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colLastName.DefaultCellStyle = DataGridViewCellStyle19
		Me.colLastName.HeaderText = "Last Name"
		Me.colLastName.Name = "colLastName"
		Me.colLastName.ReadOnly = True
		Me.colLastName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colLastName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colLastName.Width = 160
		'
		'colTelephone
		'
		DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colTelephone.DefaultCellStyle = DataGridViewCellStyle20
		Me.colTelephone.HeaderText = "Telephone"
		Me.colTelephone.Name = "colTelephone"
		Me.colTelephone.ReadOnly = True
		Me.colTelephone.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colTelephone.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'colEmail
		'
		DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
		Me.colEmail.DefaultCellStyle = DataGridViewCellStyle21
		Me.colEmail.HeaderText = "E-mail"
		Me.colEmail.Name = "colEmail"
		Me.colEmail.ReadOnly = True
		Me.colEmail.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colEmail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'umeFaxNumber
		'
		Appearance11.ForeColor = System.Drawing.SystemColors.WindowText
		Appearance11.ForeColorDisabled = System.Drawing.SystemColors.GrayText
		Me.umeFaxNumber.Appearance = Appearance11
		Me.umeFaxNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
		Me.umeFaxNumber.InputMask = "999-999-9999"
		Me.umeFaxNumber.Location = New System.Drawing.Point(503, 48)
		Me.umeFaxNumber.Name = "umeFaxNumber"
		Me.umeFaxNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeFaxNumber.Size = New System.Drawing.Size(89, 20)
		Me.umeFaxNumber.TabIndex = 7
		Me.umeFaxNumber.Tag = "Fax Number"
		Me.umeFaxNumber.Text = "--"
		'
		'umeTelephoneNumber
		'
		Appearance12.ForeColor = System.Drawing.SystemColors.WindowText
		Appearance12.ForeColorDisabled = System.Drawing.SystemColors.GrayText
		Me.umeTelephoneNumber.Appearance = Appearance12
		Me.umeTelephoneNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
		Me.umeTelephoneNumber.InputMask = "999-999-9999"
		Me.umeTelephoneNumber.Location = New System.Drawing.Point(503, 21)
		Me.umeTelephoneNumber.Name = "umeTelephoneNumber"
		Me.umeTelephoneNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeTelephoneNumber.Size = New System.Drawing.Size(89, 20)
		Me.umeTelephoneNumber.TabIndex = 3
		Me.umeTelephoneNumber.Tag = "Telephone"
		Me.umeTelephoneNumber.Text = "--"
		'
		'txtEmailAddress
		'
		Me.txtEmailAddress.BackColor = System.Drawing.SystemColors.Window
		Me.txtEmailAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmailAddress.Location = New System.Drawing.Point(176, 48)
		Me.txtEmailAddress.MaxLength = 100
		Me.txtEmailAddress.Name = "txtEmailAddress"
		Me.txtEmailAddress.Pattern = Nothing
		Me.txtEmailAddress.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
		Me.txtEmailAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmailAddress.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtEmailAddress.Size = New System.Drawing.Size(216, 20)
		Me.txtEmailAddress.TabIndex = 5
		Me.txtEmailAddress.Tag = "Email Address"
		Me.txtEmailAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		'
		'lblFaxNumber
		'
		Me.lblFaxNumber.BackColor = System.Drawing.Color.Transparent
		Me.lblFaxNumber.Location = New System.Drawing.Point(424, 45)
		Me.lblFaxNumber.Name = "lblFaxNumber"
		Me.lblFaxNumber.Size = New System.Drawing.Size(72, 23)
		Me.lblFaxNumber.TabIndex = 6
		Me.lblFaxNumber.Text = "Fax Number"
		Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblEmailAddress
		'
		Me.lblEmailAddress.BackColor = System.Drawing.Color.Transparent
		Me.lblEmailAddress.Location = New System.Drawing.Point(88, 52)
		Me.lblEmailAddress.Name = "lblEmailAddress"
		Me.lblEmailAddress.Size = New System.Drawing.Size(80, 16)
		Me.lblEmailAddress.TabIndex = 4
		Me.lblEmailAddress.Text = "E-mail"
		Me.lblEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblTelephone
		'
		Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
		Me.lblTelephone.Location = New System.Drawing.Point(392, 18)
		Me.lblTelephone.Name = "lblTelephone"
		Me.lblTelephone.Size = New System.Drawing.Size(104, 23)
		Me.lblTelephone.TabIndex = 2
		Me.lblTelephone.Text = "Telephone"
		Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblVendorId
		'
		Me.lblVendorId.BackColor = System.Drawing.Color.Transparent
		Me.lblVendorId.Location = New System.Drawing.Point(12, 18)
		Me.lblVendorId.Name = "lblVendorId"
		Me.lblVendorId.Size = New System.Drawing.Size(75, 23)
		Me.lblVendorId.TabIndex = 0
		Me.lblVendorId.Text = "Vendor Name"
		Me.lblVendorId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtVendorName
		'
		Me.txtVendorName.Location = New System.Drawing.Point(96, 21)
		Me.txtVendorName.MaxLength = 50
		Me.txtVendorName.Name = "txtVendorName"
		Me.txtVendorName.Size = New System.Drawing.Size(296, 20)
		Me.txtVendorName.TabIndex = 1
		Me.txtVendorName.Tag = "Vendor Name"
		'
		'lblStatusTxt
		'
		Me.lblStatusTxt.BackColor = System.Drawing.Color.Transparent
		Me.lblStatusTxt.Location = New System.Drawing.Point(63, 436)
		Me.lblStatusTxt.Name = "lblStatusTxt"
		Me.lblStatusTxt.Size = New System.Drawing.Size(40, 23)
		Me.lblStatusTxt.TabIndex = 10
		Me.lblStatusTxt.Text = "Status"
		Me.lblStatusTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'btnPrintProfile
		'
		Me.btnPrintProfile.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnPrintProfile.Location = New System.Drawing.Point(641, 436)
		Me.btnPrintProfile.Name = "btnPrintProfile"
		Me.btnPrintProfile.Size = New System.Drawing.Size(88, 23)
		Me.btnPrintProfile.TabIndex = 18
		Me.btnPrintProfile.Text = "&Vendor Profile"
		'
		'lblContractEndDateVal
		'
		Me.lblContractEndDateVal.BackColor = System.Drawing.Color.Transparent
		Me.lblContractEndDateVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblContractEndDateVal.Location = New System.Drawing.Point(395, 464)
		Me.lblContractEndDateVal.Name = "lblContractEndDateVal"
		Me.lblContractEndDateVal.Size = New System.Drawing.Size(104, 23)
		Me.lblContractEndDateVal.TabIndex = 17
		Me.lblContractEndDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblContractEndDate
		'
		Me.lblContractEndDate.BackColor = System.Drawing.Color.Transparent
		Me.lblContractEndDate.Location = New System.Drawing.Point(282, 464)
		Me.lblContractEndDate.Name = "lblContractEndDate"
		Me.lblContractEndDate.Size = New System.Drawing.Size(105, 23)
		Me.lblContractEndDate.TabIndex = 16
		Me.lblContractEndDate.Text = "Contract End Date"
		Me.lblContractEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblContractStartDateVal
		'
		Me.lblContractStartDateVal.BackColor = System.Drawing.Color.Transparent
		Me.lblContractStartDateVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblContractStartDateVal.Location = New System.Drawing.Point(395, 436)
		Me.lblContractStartDateVal.Name = "lblContractStartDateVal"
		Me.lblContractStartDateVal.Size = New System.Drawing.Size(104, 24)
		Me.lblContractStartDateVal.TabIndex = 13
		Me.lblContractStartDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblContractStartDateTxt
		'
		Me.lblContractStartDateTxt.BackColor = System.Drawing.Color.Transparent
		Me.lblContractStartDateTxt.Location = New System.Drawing.Point(282, 436)
		Me.lblContractStartDateTxt.Name = "lblContractStartDateTxt"
		Me.lblContractStartDateTxt.Size = New System.Drawing.Size(105, 23)
		Me.lblContractStartDateTxt.TabIndex = 12
		Me.lblContractStartDateTxt.Text = "Contract Start Date"
		Me.lblContractStartDateTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblStampNumberVal
		'
		Me.lblStampNumberVal.BackColor = System.Drawing.Color.Transparent
		Me.lblStampNumberVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblStampNumberVal.Location = New System.Drawing.Point(104, 464)
		Me.lblStampNumberVal.Name = "lblStampNumberVal"
		Me.lblStampNumberVal.Size = New System.Drawing.Size(176, 23)
		Me.lblStampNumberVal.TabIndex = 15
		Me.lblStampNumberVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblStampNumberTxt
		'
		Me.lblStampNumberTxt.BackColor = System.Drawing.Color.Transparent
		Me.lblStampNumberTxt.Location = New System.Drawing.Point(23, 464)
		Me.lblStampNumberTxt.Name = "lblStampNumberTxt"
		Me.lblStampNumberTxt.Size = New System.Drawing.Size(80, 23)
		Me.lblStampNumberTxt.TabIndex = 14
		Me.lblStampNumberTxt.Text = "Stamp Number"
		Me.lblStampNumberTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblStatusVal
		'
		Me.lblStatusVal.BackColor = System.Drawing.Color.Transparent
		Me.lblStatusVal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblStatusVal.Location = New System.Drawing.Point(104, 436)
		Me.lblStatusVal.Name = "lblStatusVal"
		Me.lblStatusVal.Size = New System.Drawing.Size(180, 23)
		Me.lblStatusVal.TabIndex = 11
		Me.lblStatusVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'utpPage2
		'
		Me.utpPage2.Controls.Add(Me.CtlStoreInfo)
		Me.utpPage2.Location = New System.Drawing.Point(-10000, -10000)
		Me.utpPage2.Name = "utpPage2"
		Me.utpPage2.Size = New System.Drawing.Size(774, 524)
		'
		'CtlStoreInfo
		'
		Me.CtlStoreInfo.BackColor = System.Drawing.Color.Transparent
		Me.CtlStoreInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.CtlStoreInfo.Location = New System.Drawing.Point(13, 21)
		Me.CtlStoreInfo.Name = "CtlStoreInfo"
		Me.CtlStoreInfo.Size = New System.Drawing.Size(721, 449)
		Me.CtlStoreInfo.TabIndex = 0
		Me.CtlStoreInfo.WizardMode = WIC.Windows.Common.FormModeTypeEnum.Edit
		'
		'utpPage3
		'
		Me.utpPage3.Controls.Add(Me.lblAPLType)
		Me.utpPage3.Controls.Add(Me.cbAPLType)
		Me.utpPage3.Controls.Add(Me.txtDirections)
		Me.utpPage3.Controls.Add(Me.lblDirectionsToTheStore)
		Me.utpPage3.Controls.Add(Me.lstSharedLocalClinics)
		Me.utpPage3.Controls.Add(Me.lstOtherWICPrograms)
		Me.utpPage3.Controls.Add(Me.lblOtherWicProgramsServed)
		Me.utpPage3.Controls.Add(Me.lstSharedAgencies)
		Me.utpPage3.Controls.Add(Me.lblSharedLocalClinics)
		Me.utpPage3.Controls.Add(Me.grpPharmacyWholesaler)
		Me.utpPage3.Controls.Add(Me.lblPrimaryAgency)
		Me.utpPage3.Controls.Add(Me.cboPrimaryAgency)
		Me.utpPage3.Controls.Add(Me.cboStaffMembersAssigned)
		Me.utpPage3.Controls.Add(Me.cboPeerGroup)
		Me.utpPage3.Controls.Add(Me.grpFormulaWholesaler)
		Me.utpPage3.Controls.Add(Me.grpMilkWholesaler)
		Me.utpPage3.Controls.Add(Me.grpPrimaryGroceryWholesaler)
		Me.utpPage3.Controls.Add(Me.lblPeerGroup)
		Me.utpPage3.Controls.Add(Me.Label5)
		Me.utpPage3.Location = New System.Drawing.Point(1, 1)
		Me.utpPage3.Name = "utpPage3"
		Me.utpPage3.Size = New System.Drawing.Size(774, 524)
		'
		'lblAPLType
		'
		Me.lblAPLType.BackColor = System.Drawing.Color.Transparent
		Me.lblAPLType.Location = New System.Drawing.Point(88, 218)
		Me.lblAPLType.Name = "lblAPLType"
		Me.lblAPLType.Size = New System.Drawing.Size(64, 23)
		Me.lblAPLType.TabIndex = 34
		Me.lblAPLType.Text = "APL Type"
		Me.lblAPLType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cbAPLType
		'
		Me.cbAPLType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbAPLType.ItemHeight = 14
		Me.cbAPLType.Location = New System.Drawing.Point(160, 220)
		Me.cbAPLType.Name = "cbAPLType"
		Me.cbAPLType.Size = New System.Drawing.Size(320, 21)
		Me.cbAPLType.TabIndex = 18
		Me.cbAPLType.Tag = "APLType"
		'
		'txtDirections
		'
		Me.txtDirections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDirections.Location = New System.Drawing.Point(160, 451)
		Me.txtDirections.Multiline = True
		Me.txtDirections.Name = "txtDirections"
		Me.txtDirections.Size = New System.Drawing.Size(520, 48)
		Me.txtDirections.TabIndex = 32
		Me.txtDirections.Tag = "Directions"
		'
		'lblDirectionsToTheStore
		'
		Me.lblDirectionsToTheStore.BackColor = System.Drawing.Color.Transparent
		Me.lblDirectionsToTheStore.Location = New System.Drawing.Point(6, 451)
		Me.lblDirectionsToTheStore.Name = "lblDirectionsToTheStore"
		Me.lblDirectionsToTheStore.Size = New System.Drawing.Size(146, 23)
		Me.lblDirectionsToTheStore.TabIndex = 31
		Me.lblDirectionsToTheStore.Text = "Directions"
		Me.lblDirectionsToTheStore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lstSharedLocalClinics
		'
		Me.lstSharedLocalClinics.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstSharedLocalClinics.Location = New System.Drawing.Point(160, 301)
		Me.lstSharedLocalClinics.Name = "lstSharedLocalClinics"
		Me.lstSharedLocalClinics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstSharedLocalClinics.Size = New System.Drawing.Size(520, 69)
		Me.lstSharedLocalClinics.TabIndex = 30
		Me.lstSharedLocalClinics.Tag = "OtherWICPrograms"
		'
		'lstOtherWICPrograms
		'
		Me.lstOtherWICPrograms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstOtherWICPrograms.Location = New System.Drawing.Point(160, 376)
		Me.lstOtherWICPrograms.Name = "lstOtherWICPrograms"
		Me.lstOtherWICPrograms.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstOtherWICPrograms.Size = New System.Drawing.Size(520, 69)
		Me.lstOtherWICPrograms.TabIndex = 29
		Me.lstOtherWICPrograms.Tag = "OtherWICPrograms"
		'
		'lblOtherWicProgramsServed
		'
		Me.lblOtherWicProgramsServed.BackColor = System.Drawing.Color.Transparent
		Me.lblOtherWicProgramsServed.Location = New System.Drawing.Point(6, 376)
		Me.lblOtherWicProgramsServed.Name = "lblOtherWicProgramsServed"
		Me.lblOtherWicProgramsServed.Size = New System.Drawing.Size(149, 18)
		Me.lblOtherWicProgramsServed.TabIndex = 28
		Me.lblOtherWicProgramsServed.Text = "Other WIC Programs Served"
		Me.lblOtherWicProgramsServed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lstSharedAgencies
		'
		Me.lstSharedAgencies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstSharedAgencies.Location = New System.Drawing.Point(160, 301)
		Me.lstSharedAgencies.Name = "lstSharedAgencies"
		Me.lstSharedAgencies.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstSharedAgencies.Size = New System.Drawing.Size(520, 69)
		Me.lstSharedAgencies.TabIndex = 27
		Me.lstSharedAgencies.Tag = "SharedAgencies"
		'
		'lblSharedLocalClinics
		'
		Me.lblSharedLocalClinics.BackColor = System.Drawing.Color.Transparent
		Me.lblSharedLocalClinics.Location = New System.Drawing.Point(36, 301)
		Me.lblSharedLocalClinics.Name = "lblSharedLocalClinics"
		Me.lblSharedLocalClinics.Size = New System.Drawing.Size(119, 18)
		Me.lblSharedLocalClinics.TabIndex = 26
		Me.lblSharedLocalClinics.Text = "Shared Local Clinics"
		Me.lblSharedLocalClinics.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpPharmacyWholesaler
		'
		Me.grpPharmacyWholesaler.BackColor = System.Drawing.Color.Transparent
		Me.grpPharmacyWholesaler.Controls.Add(Me.btnEditPharmacyWholesaler)
		Me.grpPharmacyWholesaler.Controls.Add(Me.btnAddPharmacyWholesaler)
		Me.grpPharmacyWholesaler.Controls.Add(Me.cboPharmacyWholesaler)
		Me.grpPharmacyWholesaler.Location = New System.Drawing.Point(160, 96)
		Me.grpPharmacyWholesaler.Name = "grpPharmacyWholesaler"
		Me.grpPharmacyWholesaler.Size = New System.Drawing.Size(536, 45)
		Me.grpPharmacyWholesaler.TabIndex = 9
		Me.grpPharmacyWholesaler.TabStop = False
		Me.grpPharmacyWholesaler.Text = "Pharmacy Wholesaler"
		'
		'btnEditPharmacyWholesaler
		'
		Me.btnEditPharmacyWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnEditPharmacyWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnEditPharmacyWholesaler.Location = New System.Drawing.Point(456, 15)
		Me.btnEditPharmacyWholesaler.Name = "btnEditPharmacyWholesaler"
		Me.btnEditPharmacyWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnEditPharmacyWholesaler.TabIndex = 12
		Me.btnEditPharmacyWholesaler.Text = "Edit"
		Me.btnEditPharmacyWholesaler.UseVisualStyleBackColor = False
		'
		'btnAddPharmacyWholesaler
		'
		Me.btnAddPharmacyWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnAddPharmacyWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAddPharmacyWholesaler.Location = New System.Drawing.Point(376, 15)
		Me.btnAddPharmacyWholesaler.Name = "btnAddPharmacyWholesaler"
		Me.btnAddPharmacyWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnAddPharmacyWholesaler.TabIndex = 11
		Me.btnAddPharmacyWholesaler.Text = "Add"
		Me.btnAddPharmacyWholesaler.UseVisualStyleBackColor = False
		'
		'cboPharmacyWholesaler
		'
		Me.cboPharmacyWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPharmacyWholesaler.Location = New System.Drawing.Point(8, 16)
		Me.cboPharmacyWholesaler.Name = "cboPharmacyWholesaler"
		Me.cboPharmacyWholesaler.Size = New System.Drawing.Size(320, 21)
		Me.cboPharmacyWholesaler.TabIndex = 10
		Me.cboPharmacyWholesaler.Tag = "PharmacyWholesaler"
		'
		'lblPrimaryAgency
		'
		Me.lblPrimaryAgency.BackColor = System.Drawing.Color.Transparent
		Me.lblPrimaryAgency.Location = New System.Drawing.Point(66, 274)
		Me.lblPrimaryAgency.Name = "lblPrimaryAgency"
		Me.lblPrimaryAgency.Size = New System.Drawing.Size(88, 23)
		Me.lblPrimaryAgency.TabIndex = 25
		Me.lblPrimaryAgency.Text = "Primary Agency"
		Me.lblPrimaryAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboPrimaryAgency
		'
		Me.cboPrimaryAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPrimaryAgency.ItemHeight = 14
		Me.cboPrimaryAgency.Location = New System.Drawing.Point(160, 274)
		Me.cboPrimaryAgency.Name = "cboPrimaryAgency"
		Me.cboPrimaryAgency.Size = New System.Drawing.Size(320, 21)
		Me.cboPrimaryAgency.TabIndex = 20
		Me.cboPrimaryAgency.Tag = "PrimaryAgency"
		'
		'cboStaffMembersAssigned
		'
		Me.cboStaffMembersAssigned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboStaffMembersAssigned.ItemHeight = 14
		Me.cboStaffMembersAssigned.Location = New System.Drawing.Point(160, 247)
		Me.cboStaffMembersAssigned.Name = "cboStaffMembersAssigned"
		Me.cboStaffMembersAssigned.Size = New System.Drawing.Size(320, 21)
		Me.cboStaffMembersAssigned.TabIndex = 19
		Me.cboStaffMembersAssigned.Tag = "StaffMember"
		'
		'cboPeerGroup
		'
		Me.cboPeerGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPeerGroup.ItemHeight = 14
		Me.cboPeerGroup.Location = New System.Drawing.Point(160, 193)
		Me.cboPeerGroup.Name = "cboPeerGroup"
		Me.cboPeerGroup.Size = New System.Drawing.Size(320, 21)
		Me.cboPeerGroup.TabIndex = 17
		Me.cboPeerGroup.Tag = "PeerGroup"
		'
		'grpFormulaWholesaler
		'
		Me.grpFormulaWholesaler.BackColor = System.Drawing.Color.Transparent
		Me.grpFormulaWholesaler.Controls.Add(Me.btnEditFormulaWholesaler)
		Me.grpFormulaWholesaler.Controls.Add(Me.cboFormulaWholesaler)
		Me.grpFormulaWholesaler.Controls.Add(Me.btnAddFormulaWholesaler)
		Me.grpFormulaWholesaler.Location = New System.Drawing.Point(160, 142)
		Me.grpFormulaWholesaler.Name = "grpFormulaWholesaler"
		Me.grpFormulaWholesaler.Size = New System.Drawing.Size(536, 45)
		Me.grpFormulaWholesaler.TabIndex = 13
		Me.grpFormulaWholesaler.TabStop = False
		Me.grpFormulaWholesaler.Tag = "Licensedwhole"
		Me.grpFormulaWholesaler.Text = "Licensed Formula Wholesaler"
		'
		'btnEditFormulaWholesaler
		'
		Me.btnEditFormulaWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnEditFormulaWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnEditFormulaWholesaler.Location = New System.Drawing.Point(456, 15)
		Me.btnEditFormulaWholesaler.Name = "btnEditFormulaWholesaler"
		Me.btnEditFormulaWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnEditFormulaWholesaler.TabIndex = 16
		Me.btnEditFormulaWholesaler.Text = "Edit"
		Me.btnEditFormulaWholesaler.UseVisualStyleBackColor = False
		'
		'cboFormulaWholesaler
		'
		Me.cboFormulaWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboFormulaWholesaler.ItemHeight = 14
		Me.cboFormulaWholesaler.Location = New System.Drawing.Point(8, 17)
		Me.cboFormulaWholesaler.Name = "cboFormulaWholesaler"
		Me.cboFormulaWholesaler.Size = New System.Drawing.Size(320, 21)
		Me.cboFormulaWholesaler.TabIndex = 14
		Me.cboFormulaWholesaler.Tag = "FormulaWholesaler"
		'
		'btnAddFormulaWholesaler
		'
		Me.btnAddFormulaWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnAddFormulaWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAddFormulaWholesaler.Location = New System.Drawing.Point(376, 15)
		Me.btnAddFormulaWholesaler.Name = "btnAddFormulaWholesaler"
		Me.btnAddFormulaWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnAddFormulaWholesaler.TabIndex = 15
		Me.btnAddFormulaWholesaler.Text = "Add"
		Me.btnAddFormulaWholesaler.UseVisualStyleBackColor = False
		'
		'grpMilkWholesaler
		'
		Me.grpMilkWholesaler.BackColor = System.Drawing.Color.Transparent
		Me.grpMilkWholesaler.Controls.Add(Me.btnEditMilkWholesaler)
		Me.grpMilkWholesaler.Controls.Add(Me.cboMilkWholesaler)
		Me.grpMilkWholesaler.Controls.Add(Me.btnAddMilkWholesaler)
		Me.grpMilkWholesaler.Location = New System.Drawing.Point(160, 50)
		Me.grpMilkWholesaler.Name = "grpMilkWholesaler"
		Me.grpMilkWholesaler.Size = New System.Drawing.Size(536, 45)
		Me.grpMilkWholesaler.TabIndex = 5
		Me.grpMilkWholesaler.TabStop = False
		Me.grpMilkWholesaler.Text = "Milk Wholesaler"
		'
		'btnEditMilkWholesaler
		'
		Me.btnEditMilkWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnEditMilkWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnEditMilkWholesaler.Location = New System.Drawing.Point(456, 15)
		Me.btnEditMilkWholesaler.Name = "btnEditMilkWholesaler"
		Me.btnEditMilkWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnEditMilkWholesaler.TabIndex = 8
		Me.btnEditMilkWholesaler.Text = "Edit"
		Me.btnEditMilkWholesaler.UseVisualStyleBackColor = False
		'
		'cboMilkWholesaler
		'
		Me.cboMilkWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMilkWholesaler.ItemHeight = 14
		Me.cboMilkWholesaler.Location = New System.Drawing.Point(8, 16)
		Me.cboMilkWholesaler.Name = "cboMilkWholesaler"
		Me.cboMilkWholesaler.Size = New System.Drawing.Size(320, 21)
		Me.cboMilkWholesaler.TabIndex = 6
		Me.cboMilkWholesaler.Tag = "MilkWholesaler"
		'
		'btnAddMilkWholesaler
		'
		Me.btnAddMilkWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnAddMilkWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAddMilkWholesaler.Location = New System.Drawing.Point(376, 15)
		Me.btnAddMilkWholesaler.Name = "btnAddMilkWholesaler"
		Me.btnAddMilkWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnAddMilkWholesaler.TabIndex = 7
		Me.btnAddMilkWholesaler.Text = "Add"
		Me.btnAddMilkWholesaler.UseVisualStyleBackColor = False
		'
		'grpPrimaryGroceryWholesaler
		'
		Me.grpPrimaryGroceryWholesaler.BackColor = System.Drawing.Color.Transparent
		Me.grpPrimaryGroceryWholesaler.Controls.Add(Me.cboGroceryWholesaler)
		Me.grpPrimaryGroceryWholesaler.Controls.Add(Me.btnEditGroceryWholesaler)
		Me.grpPrimaryGroceryWholesaler.Controls.Add(Me.btnAddGroceryWholesaler)
		Me.grpPrimaryGroceryWholesaler.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpPrimaryGroceryWholesaler.Location = New System.Drawing.Point(160, 4)
		Me.grpPrimaryGroceryWholesaler.Name = "grpPrimaryGroceryWholesaler"
		Me.grpPrimaryGroceryWholesaler.Size = New System.Drawing.Size(536, 45)
		Me.grpPrimaryGroceryWholesaler.TabIndex = 1
		Me.grpPrimaryGroceryWholesaler.TabStop = False
		Me.grpPrimaryGroceryWholesaler.Text = "Primary Grocery Wholesaler"
		'
		'cboGroceryWholesaler
		'
		Me.cboGroceryWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboGroceryWholesaler.ItemHeight = 14
		Me.cboGroceryWholesaler.Location = New System.Drawing.Point(8, 15)
		Me.cboGroceryWholesaler.Name = "cboGroceryWholesaler"
		Me.cboGroceryWholesaler.Size = New System.Drawing.Size(320, 21)
		Me.cboGroceryWholesaler.TabIndex = 2
		Me.cboGroceryWholesaler.Tag = "PrimaryWholesaler"
		'
		'btnEditGroceryWholesaler
		'
		Me.btnEditGroceryWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnEditGroceryWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnEditGroceryWholesaler.Location = New System.Drawing.Point(456, 14)
		Me.btnEditGroceryWholesaler.Name = "btnEditGroceryWholesaler"
		Me.btnEditGroceryWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnEditGroceryWholesaler.TabIndex = 4
		Me.btnEditGroceryWholesaler.Text = "Edit"
		Me.btnEditGroceryWholesaler.UseVisualStyleBackColor = False
		'
		'btnAddGroceryWholesaler
		'
		Me.btnAddGroceryWholesaler.BackColor = System.Drawing.SystemColors.Control
		Me.btnAddGroceryWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAddGroceryWholesaler.Location = New System.Drawing.Point(376, 14)
		Me.btnAddGroceryWholesaler.Name = "btnAddGroceryWholesaler"
		Me.btnAddGroceryWholesaler.Size = New System.Drawing.Size(75, 23)
		Me.btnAddGroceryWholesaler.TabIndex = 3
		Me.btnAddGroceryWholesaler.Text = "Add"
		Me.btnAddGroceryWholesaler.UseVisualStyleBackColor = False
		'
		'lblPeerGroup
		'
		Me.lblPeerGroup.BackColor = System.Drawing.Color.Transparent
		Me.lblPeerGroup.Location = New System.Drawing.Point(88, 192)
		Me.lblPeerGroup.Name = "lblPeerGroup"
		Me.lblPeerGroup.Size = New System.Drawing.Size(64, 23)
		Me.lblPeerGroup.TabIndex = 10
		Me.lblPeerGroup.Text = "Peer Group"
		Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Location = New System.Drawing.Point(27, 247)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(128, 23)
		Me.Label5.TabIndex = 9
		Me.Label5.Text = "Staff Member Assigned"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'utcDemographics
		'
		Me.utcDemographics.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
		Me.utcDemographics.Controls.Add(Me.UltraTabSharedControlsPage1)
		Me.utcDemographics.Controls.Add(Me.utpPage1)
		Me.utcDemographics.Controls.Add(Me.utpPage2)
		Me.utcDemographics.Controls.Add(Me.utpPage3)
		Me.utcDemographics.Location = New System.Drawing.Point(0, 0)
		Me.utcDemographics.Name = "utcDemographics"
		Me.utcDemographics.SharedControlsPage = Me.UltraTabSharedControlsPage1
		Me.utcDemographics.Size = New System.Drawing.Size(800, 528)
		Me.utcDemographics.TabIndex = 0
		Me.utcDemographics.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.RightTop
		UltraTab1.TabPage = Me.utpPage1
		UltraTab1.Text = "Page1"
		Appearance14.BackColor = System.Drawing.SystemColors.Control
		UltraTab2.Appearance = Appearance14
		UltraTab2.TabPage = Me.utpPage2
		UltraTab2.Text = "Page2"
		UltraTab3.TabPage = Me.utpPage3
		UltraTab3.Text = "Page3"
		Me.utcDemographics.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
		'
		'UltraTabSharedControlsPage1
		'
		Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
		Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(774, 524)
		'
		'DataGridViewButtonColumn1
		'
		Me.DataGridViewButtonColumn1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.DataGridViewButtonColumn1.HeaderText = ""
		Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
		Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewButtonColumn1.Text = "Edit"
		Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
		Me.DataGridViewButtonColumn1.Width = 50
		'
		'DataGridViewTextBoxColumn1
		'
		Me.DataGridViewTextBoxColumn1.HeaderText = "CrossRefID"
		Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
		Me.DataGridViewTextBoxColumn1.Visible = False
		'
		'DataGridViewTextBoxColumn2
		'
		Me.DataGridViewTextBoxColumn2.HeaderText = "Type Code"
		Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
		Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
		Me.DataGridViewTextBoxColumn2.Visible = False
		'
		'DataGridViewTextBoxColumn3
		'
		Me.DataGridViewTextBoxColumn3.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
		Me.DataGridViewTextBoxColumn3.Width = 55
		'
		'DataGridViewTextBoxColumn4
		'
		Me.DataGridViewTextBoxColumn4.HeaderText = "Address 1"
		Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
		Me.DataGridViewTextBoxColumn4.Width = 150
		'
		'DataGridViewTextBoxColumn5
		'
		Me.DataGridViewTextBoxColumn5.HeaderText = "Address 2"
		Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
		'
		'DataGridViewTextBoxColumn6
		'
		Me.DataGridViewTextBoxColumn6.HeaderText = "City"
		Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
		'
		'DataGridViewTextBoxColumn7
		'
		Me.DataGridViewTextBoxColumn7.HeaderText = "County"
		Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
		Me.DataGridViewTextBoxColumn7.Width = 95
		'
		'DataGridViewTextBoxColumn8
		'
		Me.DataGridViewTextBoxColumn8.HeaderText = "State"
		Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
		Me.DataGridViewTextBoxColumn8.Width = 50
		'
		'DataGridViewTextBoxColumn9
		'
		Me.DataGridViewTextBoxColumn9.HeaderText = "ZIP"
		Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
		Me.DataGridViewTextBoxColumn9.Width = 75
		'
		'DataGridViewButtonColumn2
		'
		Me.DataGridViewButtonColumn2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.DataGridViewButtonColumn2.HeaderText = ""
		Me.DataGridViewButtonColumn2.Name = "DataGridViewButtonColumn2"
		Me.DataGridViewButtonColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewButtonColumn2.Text = "Edit"
		Me.DataGridViewButtonColumn2.UseColumnTextForButtonValue = True
		Me.DataGridViewButtonColumn2.Width = 50
		'
		'DataGridViewButtonColumn3
		'
		Me.DataGridViewButtonColumn3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.DataGridViewButtonColumn3.HeaderText = ""
		Me.DataGridViewButtonColumn3.Name = "DataGridViewButtonColumn3"
		Me.DataGridViewButtonColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewButtonColumn3.Text = "Delete"
		Me.DataGridViewButtonColumn3.UseColumnTextForButtonValue = True
		Me.DataGridViewButtonColumn3.Width = 50
		'
		'DataGridViewTextBoxColumn10
		'
		Me.DataGridViewTextBoxColumn10.HeaderText = "CrossRefID"
		Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
		Me.DataGridViewTextBoxColumn10.Visible = False
		'
		'DataGridViewTextBoxColumn11
		'
		Me.DataGridViewTextBoxColumn11.HeaderText = "Type Code"
		Me.DataGridViewTextBoxColumn11.MaxInputLength = 50
		Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
		Me.DataGridViewTextBoxColumn11.Visible = False
		'
		'DataGridViewTextBoxColumn12
		'
		Me.DataGridViewTextBoxColumn12.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
		Me.DataGridViewTextBoxColumn12.Width = 95
		'
		'DataGridViewTextBoxColumn13
		'
		Me.DataGridViewTextBoxColumn13.HeaderText = "Title"
		Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
		'
		'DataGridViewTextBoxColumn14
		'
		Me.DataGridViewTextBoxColumn14.HeaderText = "Salutation"
		Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
		Me.DataGridViewTextBoxColumn14.Width = 60
		'
		'DataGridViewTextBoxColumn15
		'
		Me.DataGridViewTextBoxColumn15.HeaderText = "First Name"
		Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
		Me.DataGridViewTextBoxColumn15.Width = 160
		'
		'DataGridViewTextBoxColumn16
		'
		Me.DataGridViewTextBoxColumn16.HeaderText = "Last Name"
		Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
		Me.DataGridViewTextBoxColumn16.Width = 160
		'
		'ctlDemographics
		'
		Me.Controls.Add(Me.utcDemographics)
		Me.Name = "ctlDemographics"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.Size = New System.Drawing.Size(800, 528)
		Me.utpPage1.ResumeLayout(False)
		Me.utpPage1.PerformLayout()
		Me.tblLayout.ResumeLayout(False)
		Me.tblLayout.PerformLayout()
		Me.grpAddresses.ResumeLayout(False)
		CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlOwner.ResumeLayout(False)
		Me.grpOwner.ResumeLayout(False)
		Me.grpAuthorizedAgent.ResumeLayout(False)
		CType(Me.dgvContacts, System.ComponentModel.ISupportInitialize).EndInit()
		Me.utpPage2.ResumeLayout(False)
		Me.utpPage3.ResumeLayout(False)
		Me.utpPage3.PerformLayout()
		Me.grpPharmacyWholesaler.ResumeLayout(False)
		Me.grpFormulaWholesaler.ResumeLayout(False)
		Me.grpMilkWholesaler.ResumeLayout(False)
		Me.grpPrimaryGroceryWholesaler.ResumeLayout(False)
		CType(Me.utcDemographics, System.ComponentModel.ISupportInitialize).EndInit()
		Me.utcDemographics.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
