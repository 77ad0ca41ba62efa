<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRebateSupplier
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tabRebateSupplier As System.Windows.Forms.TabControl
    Friend WithEvents tpProducts As System.Windows.Forms.TabPage
    Friend WithEvents tpAgreements As System.Windows.Forms.TabPage
    Friend WithEvents lblRebateSupplierID As System.Windows.Forms.Label
    Friend WithEvents lblSupplierName As System.Windows.Forms.Label
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents txtContactSalutation As System.Windows.Forms.TextBox
    Friend WithEvents lblContactSalutation As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblFederalIDNumber As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents grpAgreements As System.Windows.Forms.GroupBox
    Friend WithEvents dgAgreements As WIC.Windows.Common.DataGrid
    Friend WithEvents btnProductDetails As System.Windows.Forms.Button
    Friend WithEvents grpProducts As System.Windows.Forms.GroupBox
    Friend WithEvents dgProducts As WIC.Windows.Common.DataGrid
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtBillingAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents tpContact As System.Windows.Forms.TabPage
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFax As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnEditAgreement As System.Windows.Forms.Button
    Friend WithEvents btnAddAgreement As System.Windows.Forms.Button
    Friend WithEvents btnAgreementDetails As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAgreement As System.Windows.Forms.Button
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFederalIdNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtRebateSuplierId As System.Windows.Forms.TextBox
    Friend WithEvents btnEditProduct As System.Windows.Forms.Button
    Friend WithEvents btnAddProduct As System.Windows.Forms.Button
    Friend WithEvents btnDeleteProduct As System.Windows.Forms.Button
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRebateSupplier))
        Me.tabRebateSupplier = New System.Windows.Forms.TabControl
        Me.tpContact = New System.Windows.Forms.TabPage
        Me.txtRebateSuplierId = New System.Windows.Forms.TextBox
        Me.umeFederalIdNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFax = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtEmailAddress = New System.Windows.Forms.TextBox
        Me.lblEmailAddress = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.lblFederalIDNumber = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtContactSalutation = New System.Windows.Forms.TextBox
        Me.lblContactSalutation = New System.Windows.Forms.Label
        Me.lblZIP = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtBillingAddress2 = New System.Windows.Forms.TextBox
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.txtSupplierName = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblSupplierName = New System.Windows.Forms.Label
        Me.lblRebateSupplierID = New System.Windows.Forms.Label
        Me.tpProducts = New System.Windows.Forms.TabPage
        Me.btnEditProduct = New System.Windows.Forms.Button
        Me.btnAddProduct = New System.Windows.Forms.Button
        Me.btnProductDetails = New System.Windows.Forms.Button
        Me.btnDeleteProduct = New System.Windows.Forms.Button
        Me.grpProducts = New System.Windows.Forms.GroupBox
        Me.dgProducts = New WIC.Windows.Common.DataGrid
        Me.tpAgreements = New System.Windows.Forms.TabPage
        Me.btnEditAgreement = New System.Windows.Forms.Button
        Me.btnAddAgreement = New System.Windows.Forms.Button
        Me.btnAgreementDetails = New System.Windows.Forms.Button
        Me.btnDeleteAgreement = New System.Windows.Forms.Button
        Me.grpAgreements = New System.Windows.Forms.GroupBox
        Me.dgAgreements = New WIC.Windows.Common.DataGrid
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tabRebateSupplier.SuspendLayout()
        Me.tpContact.SuspendLayout()
        Me.tpProducts.SuspendLayout()
        Me.grpProducts.SuspendLayout()
        CType(Me.dgProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAgreements.SuspendLayout()
        Me.grpAgreements.SuspendLayout()
        CType(Me.dgAgreements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabRebateSupplier
        '
        Me.tabRebateSupplier.Controls.Add(Me.tpContact)
        Me.tabRebateSupplier.Controls.Add(Me.tpProducts)
        Me.tabRebateSupplier.Controls.Add(Me.tpAgreements)
        Me.tabRebateSupplier.ItemSize = New System.Drawing.Size(75, 18)
        Me.tabRebateSupplier.Location = New System.Drawing.Point(8, 0)
        Me.tabRebateSupplier.Name = "tabRebateSupplier"
        Me.tabRebateSupplier.SelectedIndex = 0
        Me.tabRebateSupplier.Size = New System.Drawing.Size(632, 460)
        Me.tabRebateSupplier.TabIndex = 0
        '
        'tpContact
        '
        Me.tpContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpContact.Controls.Add(Me.txtRebateSuplierId)
        Me.tpContact.Controls.Add(Me.umeFederalIdNumber)
        Me.tpContact.Controls.Add(Me.umeTelephone)
        Me.tpContact.Controls.Add(Me.umeFax)
        Me.tpContact.Controls.Add(Me.umeZip)
        Me.tpContact.Controls.Add(Me.txtEmailAddress)
        Me.tpContact.Controls.Add(Me.lblEmailAddress)
        Me.tpContact.Controls.Add(Me.txtLastName)
        Me.tpContact.Controls.Add(Me.lblLastName)
        Me.tpContact.Controls.Add(Me.txtRemarks)
        Me.tpContact.Controls.Add(Me.lblRemarks)
        Me.tpContact.Controls.Add(Me.lblFederalIDNumber)
        Me.tpContact.Controls.Add(Me.lblFax)
        Me.tpContact.Controls.Add(Me.txtFirstName)
        Me.tpContact.Controls.Add(Me.lblFirstName)
        Me.tpContact.Controls.Add(Me.lblTelephone)
        Me.tpContact.Controls.Add(Me.cboStatus)
        Me.tpContact.Controls.Add(Me.lblStatus)
        Me.tpContact.Controls.Add(Me.txtContactSalutation)
        Me.tpContact.Controls.Add(Me.lblContactSalutation)
        Me.tpContact.Controls.Add(Me.lblZIP)
        Me.tpContact.Controls.Add(Me.cboState)
        Me.tpContact.Controls.Add(Me.lblState)
        Me.tpContact.Controls.Add(Me.txtCity)
        Me.tpContact.Controls.Add(Me.txtBillingAddress2)
        Me.tpContact.Controls.Add(Me.txtBillingAddress)
        Me.tpContact.Controls.Add(Me.txtSupplierName)
        Me.tpContact.Controls.Add(Me.lblCity)
        Me.tpContact.Controls.Add(Me.lblBillingAddress)
        Me.tpContact.Controls.Add(Me.lblSupplierName)
        Me.tpContact.Controls.Add(Me.lblRebateSupplierID)
        Me.tpContact.Location = New System.Drawing.Point(4, 22)
        Me.tpContact.Name = "tpContact"
        Me.tpContact.Size = New System.Drawing.Size(624, 434)
        Me.tpContact.TabIndex = 0
        Me.tpContact.Text = "Contact"
        '
        'txtRebateSuplierId
        '
        Me.txtRebateSuplierId.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtRebateSuplierId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRebateSuplierId.Enabled = False
        Me.txtRebateSuplierId.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtRebateSuplierId.Location = New System.Drawing.Point(163, 16)
        Me.txtRebateSuplierId.Name = "txtRebateSuplierId"
        Me.txtRebateSuplierId.ReadOnly = True
        Me.txtRebateSuplierId.Size = New System.Drawing.Size(44, 20)
        Me.txtRebateSuplierId.TabIndex = 82
        Me.txtRebateSuplierId.TabStop = False
        Me.txtRebateSuplierId.Tag = "Salutation"
        Me.txtRebateSuplierId.Text = ""
        '
        'umeFederalIdNumber
        '
        Me.umeFederalIdNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeFederalIdNumber.InputMask = "999999999"
        Me.umeFederalIdNumber.Location = New System.Drawing.Point(163, 344)
        Me.umeFederalIdNumber.Name = "umeFederalIdNumber"
        Me.umeFederalIdNumber.Size = New System.Drawing.Size(81, 20)
        Me.umeFederalIdNumber.TabIndex = 13
        Me.umeFederalIdNumber.Tag = "FederalId"
        '
        'umeTelephone
        '
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(163, 248)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.Size = New System.Drawing.Size(81, 20)
        Me.umeTelephone.TabIndex = 10
        Me.umeTelephone.Tag = "Telephone"
        '
        'umeFax
        '
        Me.umeFax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeFax.InputMask = "999-999-9999"
        Me.umeFax.Location = New System.Drawing.Point(163, 280)
        Me.umeFax.Name = "umeFax"
        Me.umeFax.Size = New System.Drawing.Size(81, 20)
        Me.umeFax.TabIndex = 11
        Me.umeFax.Tag = "Fax"
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeZip.InputMask = "#####-9999"
        Me.umeZip.Location = New System.Drawing.Point(526, 122)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(74, 20)
        Me.umeZip.TabIndex = 5
        Me.umeZip.Tag = "Zip"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtEmailAddress.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtEmailAddress.Location = New System.Drawing.Point(163, 216)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(437, 20)
        Me.txtEmailAddress.TabIndex = 9
        Me.txtEmailAddress.Tag = "EMailAddress"
        Me.txtEmailAddress.Text = ""
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.AutoSize = True
        Me.lblEmailAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEmailAddress.Location = New System.Drawing.Point(72, 216)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.Size = New System.Drawing.Size(77, 16)
        Me.lblEmailAddress.TabIndex = 81
        Me.lblEmailAddress.Text = "Email Address"
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtLastName.Location = New System.Drawing.Point(163, 184)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(437, 20)
        Me.txtLastName.TabIndex = 8
        Me.txtLastName.Tag = "Last Name"
        Me.txtLastName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastName.Location = New System.Drawing.Point(50, 184)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(101, 16)
        Me.lblLastName.TabIndex = 56
        Me.lblLastName.Text = "Contact Last Name"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(163, 376)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(437, 48)
        Me.txtRemarks.TabIndex = 14
        Me.txtRemarks.Tag = "Remarks"
        Me.txtRemarks.Text = ""
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRemarks.Location = New System.Drawing.Point(99, 376)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(49, 16)
        Me.lblRemarks.TabIndex = 54
        Me.lblRemarks.Text = "Remarks"
        '
        'lblFederalIDNumber
        '
        Me.lblFederalIDNumber.AutoSize = True
        Me.lblFederalIDNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFederalIDNumber.Location = New System.Drawing.Point(52, 344)
        Me.lblFederalIDNumber.Name = "lblFederalIDNumber"
        Me.lblFederalIDNumber.TabIndex = 53
        Me.lblFederalIDNumber.Text = "Federal ID Number"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFax.Location = New System.Drawing.Point(84, 280)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(66, 16)
        Me.lblFax.TabIndex = 51
        Me.lblFax.Text = "Fax Number"
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtFirstName.Location = New System.Drawing.Point(424, 152)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(176, 20)
        Me.txtFirstName.TabIndex = 7
        Me.txtFirstName.Tag = "FirstName"
        Me.txtFirstName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFirstName.Location = New System.Drawing.Point(320, 154)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(102, 16)
        Me.lblFirstName.TabIndex = 48
        Me.lblFirstName.Text = "Contact First Name"
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTelephone.Location = New System.Drawing.Point(90, 248)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(58, 16)
        Me.lblTelephone.TabIndex = 47
        Me.lblTelephone.Text = "Telephone"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Location = New System.Drawing.Point(163, 312)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(81, 21)
        Me.cboStatus.TabIndex = 12
        Me.cboStatus.Tag = "Status"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(111, 312)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(36, 16)
        Me.lblStatus.TabIndex = 36
        Me.lblStatus.Text = "Status"
        '
        'txtContactSalutation
        '
        Me.txtContactSalutation.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtContactSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactSalutation.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtContactSalutation.Location = New System.Drawing.Point(163, 152)
        Me.txtContactSalutation.Name = "txtContactSalutation"
        Me.txtContactSalutation.Size = New System.Drawing.Size(61, 20)
        Me.txtContactSalutation.TabIndex = 6
        Me.txtContactSalutation.Tag = "Salutation"
        Me.txtContactSalutation.Text = ""
        '
        'lblContactSalutation
        '
        Me.lblContactSalutation.AutoSize = True
        Me.lblContactSalutation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblContactSalutation.Location = New System.Drawing.Point(51, 154)
        Me.lblContactSalutation.Name = "lblContactSalutation"
        Me.lblContactSalutation.Size = New System.Drawing.Size(97, 16)
        Me.lblContactSalutation.TabIndex = 13
        Me.lblContactSalutation.Text = "Contact Salutation"
        '
        'lblZIP
        '
        Me.lblZIP.AutoSize = True
        Me.lblZIP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblZIP.Location = New System.Drawing.Point(496, 125)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(22, 16)
        Me.lblZIP.TabIndex = 12
        Me.lblZIP.Text = "ZIP"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Location = New System.Drawing.Point(376, 122)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(48, 21)
        Me.cboState.TabIndex = 4
        Me.cboState.Tag = "State"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblState.Location = New System.Drawing.Point(344, 125)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(31, 16)
        Me.lblState.TabIndex = 10
        Me.lblState.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtCity.Location = New System.Drawing.Point(163, 122)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(122, 20)
        Me.txtCity.TabIndex = 3
        Me.txtCity.Tag = "City"
        Me.txtCity.Text = ""
        '
        'txtBillingAddress2
        '
        Me.txtBillingAddress2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBillingAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBillingAddress2.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtBillingAddress2.Location = New System.Drawing.Point(163, 96)
        Me.txtBillingAddress2.Name = "txtBillingAddress2"
        Me.txtBillingAddress2.Size = New System.Drawing.Size(437, 20)
        Me.txtBillingAddress2.TabIndex = 2
        Me.txtBillingAddress2.Tag = "Address2"
        Me.txtBillingAddress2.Text = ""
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBillingAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBillingAddress.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtBillingAddress.Location = New System.Drawing.Point(163, 69)
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.Size = New System.Drawing.Size(437, 20)
        Me.txtBillingAddress.TabIndex = 1
        Me.txtBillingAddress.Tag = "Address1"
        Me.txtBillingAddress.Text = ""
        '
        'txtSupplierName
        '
        Me.txtSupplierName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSupplierName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupplierName.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtSupplierName.Location = New System.Drawing.Point(163, 42)
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.Size = New System.Drawing.Size(437, 20)
        Me.txtSupplierName.TabIndex = 0
        Me.txtSupplierName.Tag = "SupplierName"
        Me.txtSupplierName.Text = ""
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCity.Location = New System.Drawing.Point(122, 128)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 16)
        Me.lblCity.TabIndex = 3
        Me.lblCity.Text = "City"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBillingAddress.Location = New System.Drawing.Point(71, 72)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(79, 16)
        Me.lblBillingAddress.TabIndex = 2
        Me.lblBillingAddress.Text = "Billing Address"
        '
        'lblSupplierName
        '
        Me.lblSupplierName.AutoSize = True
        Me.lblSupplierName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSupplierName.Location = New System.Drawing.Point(70, 42)
        Me.lblSupplierName.Name = "lblSupplierName"
        Me.lblSupplierName.Size = New System.Drawing.Size(79, 16)
        Me.lblSupplierName.TabIndex = 1
        Me.lblSupplierName.Text = "Supplier Name"
        '
        'lblRebateSupplierID
        '
        Me.lblRebateSupplierID.AutoSize = True
        Me.lblRebateSupplierID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRebateSupplierID.Location = New System.Drawing.Point(48, 16)
        Me.lblRebateSupplierID.Name = "lblRebateSupplierID"
        Me.lblRebateSupplierID.TabIndex = 0
        Me.lblRebateSupplierID.Text = "Rebate Supplier ID"
        '
        'tpProducts
        '
        Me.tpProducts.Controls.Add(Me.btnEditProduct)
        Me.tpProducts.Controls.Add(Me.btnAddProduct)
        Me.tpProducts.Controls.Add(Me.btnProductDetails)
        Me.tpProducts.Controls.Add(Me.btnDeleteProduct)
        Me.tpProducts.Controls.Add(Me.grpProducts)
        Me.tpProducts.Location = New System.Drawing.Point(4, 22)
        Me.tpProducts.Name = "tpProducts"
        Me.tpProducts.Size = New System.Drawing.Size(624, 434)
        Me.tpProducts.TabIndex = 1
        Me.tpProducts.Text = "Products"
        '
        'btnEditProduct
        '
        Me.btnEditProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditProduct.Location = New System.Drawing.Point(380, 373)
        Me.btnEditProduct.Name = "btnEditProduct"
        Me.btnEditProduct.TabIndex = 2
        Me.btnEditProduct.Text = "&Edit"
        '
        'btnAddProduct
        '
        Me.btnAddProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddProduct.Location = New System.Drawing.Point(299, 373)
        Me.btnAddProduct.Name = "btnAddProduct"
        Me.btnAddProduct.TabIndex = 1
        Me.btnAddProduct.Text = "&Add"
        '
        'btnProductDetails
        '
        Me.btnProductDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProductDetails.Location = New System.Drawing.Point(541, 373)
        Me.btnProductDetails.Name = "btnProductDetails"
        Me.btnProductDetails.TabIndex = 4
        Me.btnProductDetails.Text = "De&tails"
        '
        'btnDeleteProduct
        '
        Me.btnDeleteProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteProduct.Location = New System.Drawing.Point(461, 373)
        Me.btnDeleteProduct.Name = "btnDeleteProduct"
        Me.btnDeleteProduct.TabIndex = 3
        Me.btnDeleteProduct.Text = "&Delete"
        '
        'grpProducts
        '
        Me.grpProducts.Controls.Add(Me.dgProducts)
        Me.grpProducts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpProducts.Location = New System.Drawing.Point(8, 10)
        Me.grpProducts.Name = "grpProducts"
        Me.grpProducts.Size = New System.Drawing.Size(608, 352)
        Me.grpProducts.TabIndex = 0
        Me.grpProducts.TabStop = False
        '
        'dgProducts
        '
        Me.dgProducts.AllowSorting = False
        Me.dgProducts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgProducts.CaptionVisible = False
        Me.dgProducts.DataMember = ""
        Me.dgProducts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgProducts.Location = New System.Drawing.Point(8, 16)
        Me.dgProducts.Mode = WIC.Windows.Common.SelectionMode.MultiSimple
        Me.dgProducts.Name = "dgProducts"
        Me.dgProducts.ReadOnly = True
        Me.dgProducts.Size = New System.Drawing.Size(592, 328)
        Me.dgProducts.TabIndex = 0
        '
        'tpAgreements
        '
        Me.tpAgreements.Controls.Add(Me.btnEditAgreement)
        Me.tpAgreements.Controls.Add(Me.btnAddAgreement)
        Me.tpAgreements.Controls.Add(Me.btnAgreementDetails)
        Me.tpAgreements.Controls.Add(Me.btnDeleteAgreement)
        Me.tpAgreements.Controls.Add(Me.grpAgreements)
        Me.tpAgreements.Location = New System.Drawing.Point(4, 22)
        Me.tpAgreements.Name = "tpAgreements"
        Me.tpAgreements.Size = New System.Drawing.Size(624, 434)
        Me.tpAgreements.TabIndex = 2
        Me.tpAgreements.Text = "Agreements"
        '
        'btnEditAgreement
        '
        Me.btnEditAgreement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditAgreement.Location = New System.Drawing.Point(380, 371)
        Me.btnEditAgreement.Name = "btnEditAgreement"
        Me.btnEditAgreement.TabIndex = 2
        Me.btnEditAgreement.Text = "&Edit"
        '
        'btnAddAgreement
        '
        Me.btnAddAgreement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddAgreement.Location = New System.Drawing.Point(299, 371)
        Me.btnAddAgreement.Name = "btnAddAgreement"
        Me.btnAddAgreement.TabIndex = 1
        Me.btnAddAgreement.Text = "&Add"
        '
        'btnAgreementDetails
        '
        Me.btnAgreementDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAgreementDetails.Location = New System.Drawing.Point(541, 371)
        Me.btnAgreementDetails.Name = "btnAgreementDetails"
        Me.btnAgreementDetails.TabIndex = 4
        Me.btnAgreementDetails.Text = "De&tails"
        '
        'btnDeleteAgreement
        '
        Me.btnDeleteAgreement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteAgreement.Location = New System.Drawing.Point(461, 371)
        Me.btnDeleteAgreement.Name = "btnDeleteAgreement"
        Me.btnDeleteAgreement.TabIndex = 3
        Me.btnDeleteAgreement.Text = "&Delete"
        '
        'grpAgreements
        '
        Me.grpAgreements.Controls.Add(Me.dgAgreements)
        Me.grpAgreements.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAgreements.Location = New System.Drawing.Point(8, 8)
        Me.grpAgreements.Name = "grpAgreements"
        Me.grpAgreements.Size = New System.Drawing.Size(608, 352)
        Me.grpAgreements.TabIndex = 0
        Me.grpAgreements.TabStop = False
        '
        'dgAgreements
        '
        Me.dgAgreements.AllowNavigation = False
        Me.dgAgreements.AllowSorting = False
        Me.dgAgreements.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAgreements.CaptionVisible = False
        Me.dgAgreements.DataMember = ""
        Me.dgAgreements.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAgreements.Location = New System.Drawing.Point(8, 16)
        Me.dgAgreements.Mode = WIC.Windows.Common.SelectionMode.MultiSimple
        Me.dgAgreements.Name = "dgAgreements"
        Me.dgAgreements.ReadOnly = True
        Me.dgAgreements.RowHeadersVisible = False
        Me.dgAgreements.Size = New System.Drawing.Size(592, 328)
        Me.dgAgreements.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(480, 465)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(564, 465)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'frmRebateSupplier
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(648, 496)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabRebateSupplier)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Rebate_Supplier_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRebateSupplier"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rebate Supplier"
        Me.tabRebateSupplier.ResumeLayout(False)
        Me.tpContact.ResumeLayout(False)
        Me.tpProducts.ResumeLayout(False)
        Me.grpProducts.ResumeLayout(False)
        CType(Me.dgProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAgreements.ResumeLayout(False)
        Me.grpAgreements.ResumeLayout(False)
        CType(Me.dgAgreements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
