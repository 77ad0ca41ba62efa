<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRebateAgreement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRebateAgreement))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.tabRebateAgreement = New System.Windows.Forms.TabControl
        Me.tpAgreement = New System.Windows.Forms.TabPage
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.uccThrough = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.uccEffectiveDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.umeFaxNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtAgreementId = New System.Windows.Forms.TextBox
        Me.chkAllowMidTermRebateAdjustment = New System.Windows.Forms.CheckBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtContactSalutation = New System.Windows.Forms.TextBox
        Me.lblContactSalutation = New System.Windows.Forms.Label
        Me.lblZIP = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtBillingAddress2 = New System.Windows.Forms.TextBox
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblThrough = New System.Windows.Forms.Label
        Me.cboCommodity = New System.Windows.Forms.ComboBox
        Me.txtAgreementTitle = New System.Windows.Forms.TextBox
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.lblAgreementTitle = New System.Windows.Forms.Label
        Me.lblCommodity = New System.Windows.Forms.Label
        Me.lblAgreementID = New System.Windows.Forms.Label
        Me.tpRebateItems = New System.Windows.Forms.TabPage
        Me.grpRebateAgreement = New System.Windows.Forms.GroupBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSelectRebateProduct = New System.Windows.Forms.Button
        Me.tvRebateItems = New System.Windows.Forms.TreeView
        Me.btnAddRebateSchedule = New System.Windows.Forms.Button
        Me.cboRebateBilledAsOf = New System.Windows.Forms.ComboBox
        Me.lblRebateBilledAsOf = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tabRebateAgreement.SuspendLayout()
        Me.tpAgreement.SuspendLayout()
        CType(Me.uccThrough, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRebateItems.SuspendLayout()
        Me.grpRebateAgreement.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabRebateAgreement
        '
        Me.tabRebateAgreement.Controls.Add(Me.tpAgreement)
        Me.tabRebateAgreement.Controls.Add(Me.tpRebateItems)
        Me.tabRebateAgreement.ItemSize = New System.Drawing.Size(75, 18)
        Me.tabRebateAgreement.Location = New System.Drawing.Point(8, 8)
        Me.tabRebateAgreement.Name = "tabRebateAgreement"
        Me.tabRebateAgreement.SelectedIndex = 0
        Me.tabRebateAgreement.Size = New System.Drawing.Size(632, 432)
        Me.tabRebateAgreement.TabIndex = 15
        '
        'tpAgreement
        '
        Me.tpAgreement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpAgreement.Controls.Add(Me.umeZip)
        Me.tpAgreement.Controls.Add(Me.uccThrough)
        Me.tpAgreement.Controls.Add(Me.uccEffectiveDate)
        Me.tpAgreement.Controls.Add(Me.umeFaxNumber)
        Me.tpAgreement.Controls.Add(Me.umeTelephone)
        Me.tpAgreement.Controls.Add(Me.txtAgreementId)
        Me.tpAgreement.Controls.Add(Me.chkAllowMidTermRebateAdjustment)
        Me.tpAgreement.Controls.Add(Me.txtLastName)
        Me.tpAgreement.Controls.Add(Me.lblLastName)
        Me.tpAgreement.Controls.Add(Me.lblFax)
        Me.tpAgreement.Controls.Add(Me.txtFirstName)
        Me.tpAgreement.Controls.Add(Me.lblFirstName)
        Me.tpAgreement.Controls.Add(Me.lblTelephone)
        Me.tpAgreement.Controls.Add(Me.txtContactSalutation)
        Me.tpAgreement.Controls.Add(Me.lblContactSalutation)
        Me.tpAgreement.Controls.Add(Me.lblZIP)
        Me.tpAgreement.Controls.Add(Me.cboState)
        Me.tpAgreement.Controls.Add(Me.lblState)
        Me.tpAgreement.Controls.Add(Me.txtCity)
        Me.tpAgreement.Controls.Add(Me.txtBillingAddress2)
        Me.tpAgreement.Controls.Add(Me.txtBillingAddress)
        Me.tpAgreement.Controls.Add(Me.lblCity)
        Me.tpAgreement.Controls.Add(Me.lblBillingAddress)
        Me.tpAgreement.Controls.Add(Me.lblThrough)
        Me.tpAgreement.Controls.Add(Me.cboCommodity)
        Me.tpAgreement.Controls.Add(Me.txtAgreementTitle)
        Me.tpAgreement.Controls.Add(Me.lblEffectiveDate)
        Me.tpAgreement.Controls.Add(Me.lblAgreementTitle)
        Me.tpAgreement.Controls.Add(Me.lblCommodity)
        Me.tpAgreement.Controls.Add(Me.lblAgreementID)
        Me.tpAgreement.Location = New System.Drawing.Point(4, 22)
        Me.tpAgreement.Name = "tpAgreement"
        Me.tpAgreement.Size = New System.Drawing.Size(624, 406)
        Me.tpAgreement.TabIndex = 0
        Me.tpAgreement.Text = "Agreement"
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeZip.InputMask = "#####-9999"
        Me.umeZip.Location = New System.Drawing.Point(488, 190)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(85, 20)
        Me.umeZip.TabIndex = 8
        Me.umeZip.Tag = "Zip"
        '
        'uccThrough
        '
        DateButton1.Caption = "Today"
        Me.uccThrough.DateButtons.Add(DateButton1)
        Me.uccThrough.Location = New System.Drawing.Point(320, 94)
        Me.uccThrough.Name = "uccThrough"
        Me.uccThrough.NonAutoSizeHeight = 23
        Me.uccThrough.NullDateLabel = ""
        Me.uccThrough.Size = New System.Drawing.Size(88, 21)
        Me.uccThrough.TabIndex = 3
        Me.uccThrough.Tag = "Through"
        Me.uccThrough.Value = resources.GetObject("uccThrough.Value")
        '
        'uccEffectiveDate
        '
        DateButton2.Caption = "Today"
        Me.uccEffectiveDate.DateButtons.Add(DateButton2)
        Me.uccEffectiveDate.Location = New System.Drawing.Point(136, 94)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 23
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEffectiveDate.TabIndex = 2
        Me.uccEffectiveDate.Tag = "Effective"
        Me.uccEffectiveDate.Value = resources.GetObject("uccEffectiveDate.Value")
        '
        'umeFaxNumber
        '
        Me.umeFaxNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeFaxNumber.InputMask = "999-999-9999"
        Me.umeFaxNumber.Location = New System.Drawing.Point(136, 320)
        Me.umeFaxNumber.Name = "umeFaxNumber"
        Me.umeFaxNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFaxNumber.Size = New System.Drawing.Size(85, 20)
        Me.umeFaxNumber.TabIndex = 14
        Me.umeFaxNumber.Tag = "Fax Number"
        '
        'umeTelephone
        '
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(136, 288)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone.Size = New System.Drawing.Size(85, 20)
        Me.umeTelephone.TabIndex = 13
        Me.umeTelephone.Tag = "Telephone"
        '
        'txtAgreementId
        '
        Me.txtAgreementId.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtAgreementId.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtAgreementId.Location = New System.Drawing.Point(136, 16)
        Me.txtAgreementId.Name = "txtAgreementId"
        Me.txtAgreementId.ReadOnly = True
        Me.txtAgreementId.Size = New System.Drawing.Size(44, 20)
        Me.txtAgreementId.TabIndex = 0
        Me.txtAgreementId.TabStop = False
        Me.txtAgreementId.Tag = "Agreement Id"
        Me.txtAgreementId.Text = ""
        '
        'chkAllowMidTermRebateAdjustment
        '
        Me.chkAllowMidTermRebateAdjustment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowMidTermRebateAdjustment.Location = New System.Drawing.Point(136, 352)
        Me.chkAllowMidTermRebateAdjustment.Name = "chkAllowMidTermRebateAdjustment"
        Me.chkAllowMidTermRebateAdjustment.Size = New System.Drawing.Size(320, 24)
        Me.chkAllowMidTermRebateAdjustment.TabIndex = 15
        Me.chkAllowMidTermRebateAdjustment.Text = "Allow Mid-term Rebate Adjustments"
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtLastName.Location = New System.Drawing.Point(136, 256)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(437, 20)
        Me.txtLastName.TabIndex = 11
        Me.txtLastName.Tag = "Contact Last Name"
        Me.txtLastName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastName.Location = New System.Drawing.Point(24, 256)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(101, 16)
        Me.lblLastName.TabIndex = 76
        Me.lblLastName.Text = "Contact Last Name"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFax.Location = New System.Drawing.Point(58, 320)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(66, 16)
        Me.lblFax.TabIndex = 74
        Me.lblFax.Text = "Fax Number"
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtFirstName.Location = New System.Drawing.Point(397, 224)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(176, 20)
        Me.txtFirstName.TabIndex = 10
        Me.txtFirstName.Tag = "Contact First Name"
        Me.txtFirstName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFirstName.Location = New System.Drawing.Point(296, 226)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(90, 16)
        Me.lblFirstName.TabIndex = 73
        Me.lblFirstName.Text = "Contact First Name"
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTelephone.Location = New System.Drawing.Point(65, 288)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(58, 16)
        Me.lblTelephone.TabIndex = 72
        Me.lblTelephone.Text = "Telephone"
        '
        'txtContactSalutation
        '
        Me.txtContactSalutation.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtContactSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactSalutation.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtContactSalutation.Location = New System.Drawing.Point(136, 224)
        Me.txtContactSalutation.Name = "txtContactSalutation"
        Me.txtContactSalutation.Size = New System.Drawing.Size(120, 20)
        Me.txtContactSalutation.TabIndex = 9
        Me.txtContactSalutation.Tag = "Contact Salutation"
        Me.txtContactSalutation.Text = ""
        '
        'lblContactSalutation
        '
        Me.lblContactSalutation.AutoSize = True
        Me.lblContactSalutation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblContactSalutation.Location = New System.Drawing.Point(28, 224)
        Me.lblContactSalutation.Name = "lblContactSalutation"
        Me.lblContactSalutation.Size = New System.Drawing.Size(97, 16)
        Me.lblContactSalutation.TabIndex = 71
        Me.lblContactSalutation.Text = "Contact Salutation"
        '
        'lblZIP
        '
        Me.lblZIP.AutoSize = True
        Me.lblZIP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblZIP.Location = New System.Drawing.Point(464, 192)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(22, 16)
        Me.lblZIP.TabIndex = 70
        Me.lblZIP.Text = "ZIP"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Location = New System.Drawing.Point(336, 189)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(48, 21)
        Me.cboState.TabIndex = 7
        Me.cboState.Tag = "State"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblState.Location = New System.Drawing.Point(296, 192)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(31, 16)
        Me.lblState.TabIndex = 69
        Me.lblState.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtCity.Location = New System.Drawing.Point(136, 192)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(122, 20)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "City"
        Me.txtCity.Text = ""
        '
        'txtBillingAddress2
        '
        Me.txtBillingAddress2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBillingAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBillingAddress2.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtBillingAddress2.Location = New System.Drawing.Point(136, 160)
        Me.txtBillingAddress2.Name = "txtBillingAddress2"
        Me.txtBillingAddress2.Size = New System.Drawing.Size(437, 20)
        Me.txtBillingAddress2.TabIndex = 5
        Me.txtBillingAddress2.Tag = "BillinAddress2"
        Me.txtBillingAddress2.Text = ""
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBillingAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBillingAddress.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtBillingAddress.Location = New System.Drawing.Point(136, 128)
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.Size = New System.Drawing.Size(437, 20)
        Me.txtBillingAddress.TabIndex = 4
        Me.txtBillingAddress.Tag = "Billing Address"
        Me.txtBillingAddress.Text = ""
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCity.Location = New System.Drawing.Point(99, 192)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 16)
        Me.lblCity.TabIndex = 61
        Me.lblCity.Text = "City"
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBillingAddress.Location = New System.Drawing.Point(48, 128)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(79, 16)
        Me.lblBillingAddress.TabIndex = 59
        Me.lblBillingAddress.Text = "Billing Address"
        '
        'lblThrough
        '
        Me.lblThrough.AutoSize = True
        Me.lblThrough.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblThrough.Location = New System.Drawing.Point(272, 96)
        Me.lblThrough.Name = "lblThrough"
        Me.lblThrough.Size = New System.Drawing.Size(46, 16)
        Me.lblThrough.TabIndex = 56
        Me.lblThrough.Text = "Through"
        '
        'cboCommodity
        '
        Me.cboCommodity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommodity.Location = New System.Drawing.Point(136, 40)
        Me.cboCommodity.Name = "cboCommodity"
        Me.cboCommodity.Size = New System.Drawing.Size(112, 21)
        Me.cboCommodity.TabIndex = 0
        Me.cboCommodity.Tag = "Commodity"
        '
        'txtAgreementTitle
        '
        Me.txtAgreementTitle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtAgreementTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgreementTitle.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtAgreementTitle.Location = New System.Drawing.Point(136, 69)
        Me.txtAgreementTitle.Name = "txtAgreementTitle"
        Me.txtAgreementTitle.Size = New System.Drawing.Size(437, 20)
        Me.txtAgreementTitle.TabIndex = 1
        Me.txtAgreementTitle.Tag = "Agreement Title"
        Me.txtAgreementTitle.Text = ""
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.AutoSize = True
        Me.lblEffectiveDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEffectiveDate.Location = New System.Drawing.Point(74, 96)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(48, 16)
        Me.lblEffectiveDate.TabIndex = 3
        Me.lblEffectiveDate.Text = "Effective"
        '
        'lblAgreementTitle
        '
        Me.lblAgreementTitle.AutoSize = True
        Me.lblAgreementTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAgreementTitle.Location = New System.Drawing.Point(42, 72)
        Me.lblAgreementTitle.Name = "lblAgreementTitle"
        Me.lblAgreementTitle.Size = New System.Drawing.Size(84, 16)
        Me.lblAgreementTitle.TabIndex = 2
        Me.lblAgreementTitle.Text = "Agreement Title"
        '
        'lblCommodity
        '
        Me.lblCommodity.AutoSize = True
        Me.lblCommodity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCommodity.Location = New System.Drawing.Point(65, 42)
        Me.lblCommodity.Name = "lblCommodity"
        Me.lblCommodity.Size = New System.Drawing.Size(62, 16)
        Me.lblCommodity.TabIndex = 1
        Me.lblCommodity.Text = "Commodity"
        '
        'lblAgreementID
        '
        Me.lblAgreementID.AutoSize = True
        Me.lblAgreementID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAgreementID.Location = New System.Drawing.Point(53, 16)
        Me.lblAgreementID.Name = "lblAgreementID"
        Me.lblAgreementID.Size = New System.Drawing.Size(74, 16)
        Me.lblAgreementID.TabIndex = 0
        Me.lblAgreementID.Text = "Agreement ID"
        '
        'tpRebateItems
        '
        Me.tpRebateItems.Controls.Add(Me.grpRebateAgreement)
        Me.tpRebateItems.Controls.Add(Me.btnAddRebateSchedule)
        Me.tpRebateItems.Controls.Add(Me.cboRebateBilledAsOf)
        Me.tpRebateItems.Controls.Add(Me.lblRebateBilledAsOf)
        Me.tpRebateItems.Location = New System.Drawing.Point(4, 22)
        Me.tpRebateItems.Name = "tpRebateItems"
        Me.tpRebateItems.Size = New System.Drawing.Size(624, 406)
        Me.tpRebateItems.TabIndex = 1
        Me.tpRebateItems.Text = "Rebate Items"
        Me.tpRebateItems.Visible = False
        '
        'grpRebateAgreement
        '
        Me.grpRebateAgreement.Controls.Add(Me.btnEdit)
        Me.grpRebateAgreement.Controls.Add(Me.btnSelectRebateProduct)
        Me.grpRebateAgreement.Controls.Add(Me.tvRebateItems)
        Me.grpRebateAgreement.Location = New System.Drawing.Point(8, 40)
        Me.grpRebateAgreement.Name = "grpRebateAgreement"
        Me.grpRebateAgreement.Size = New System.Drawing.Size(608, 360)
        Me.grpRebateAgreement.TabIndex = 2
        Me.grpRebateAgreement.TabStop = False
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(528, 328)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit"
        '
        'btnSelectRebateProduct
        '
        Me.btnSelectRebateProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectRebateProduct.Location = New System.Drawing.Point(360, 328)
        Me.btnSelectRebateProduct.Name = "btnSelectRebateProduct"
        Me.btnSelectRebateProduct.Size = New System.Drawing.Size(160, 23)
        Me.btnSelectRebateProduct.TabIndex = 3
        Me.btnSelectRebateProduct.Text = "Select Rebate &Products"
        '
        'tvRebateItems
        '
        Me.tvRebateItems.ImageIndex = -1
        Me.tvRebateItems.Location = New System.Drawing.Point(8, 16)
        Me.tvRebateItems.Name = "tvRebateItems"
        Me.tvRebateItems.SelectedImageIndex = -1
        Me.tvRebateItems.Size = New System.Drawing.Size(592, 304)
        Me.tvRebateItems.TabIndex = 2
        Me.tvRebateItems.Tag = "Tree View"
        '
        'btnAddRebateSchedule
        '
        Me.btnAddRebateSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddRebateSchedule.Location = New System.Drawing.Point(224, 16)
        Me.btnAddRebateSchedule.Name = "btnAddRebateSchedule"
        Me.btnAddRebateSchedule.Size = New System.Drawing.Size(168, 23)
        Me.btnAddRebateSchedule.TabIndex = 1
        Me.btnAddRebateSchedule.Text = "&Add Rebate Schedule"
        '
        'cboRebateBilledAsOf
        '
        Me.cboRebateBilledAsOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRebateBilledAsOf.Location = New System.Drawing.Point(112, 16)
        Me.cboRebateBilledAsOf.Name = "cboRebateBilledAsOf"
        Me.cboRebateBilledAsOf.Size = New System.Drawing.Size(80, 21)
        Me.cboRebateBilledAsOf.TabIndex = 0
        Me.cboRebateBilledAsOf.Tag = "Rebate Billed As of"
        '
        'lblRebateBilledAsOf
        '
        Me.lblRebateBilledAsOf.AutoSize = True
        Me.lblRebateBilledAsOf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRebateBilledAsOf.Location = New System.Drawing.Point(8, 18)
        Me.lblRebateBilledAsOf.Name = "lblRebateBilledAsOf"
        Me.lblRebateBilledAsOf.TabIndex = 74
        Me.lblRebateBilledAsOf.Text = "Rebate Billed As of"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(565, 448)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(482, 448)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'frmRebateAgreement
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(648, 480)
        Me.Controls.Add(Me.tabRebateAgreement)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Rebate_Agreement_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRebateAgreement"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rebate Agreement"
        Me.tabRebateAgreement.ResumeLayout(False)
        Me.tpAgreement.ResumeLayout(False)
        CType(Me.uccThrough, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRebateItems.ResumeLayout(False)
        Me.grpRebateAgreement.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabRebateAgreement As System.Windows.Forms.TabControl
    Friend WithEvents tpAgreement As System.Windows.Forms.TabPage
    Friend WithEvents txtAgreementTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents lblAgreementTitle As System.Windows.Forms.Label
    Friend WithEvents lblCommodity As System.Windows.Forms.Label
    Friend WithEvents lblAgreementID As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblThrough As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents txtContactSalutation As System.Windows.Forms.TextBox
    Friend WithEvents lblContactSalutation As System.Windows.Forms.Label
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents chkAllowMidTermRebateAdjustment As System.Windows.Forms.CheckBox
    Friend WithEvents tpRebateItems As System.Windows.Forms.TabPage
    Friend WithEvents btnAddRebateSchedule As System.Windows.Forms.Button
    Friend WithEvents lblRebateBilledAsOf As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents cboCommodity As System.Windows.Forms.ComboBox
    Friend WithEvents txtBillingAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents cboRebateBilledAsOf As System.Windows.Forms.ComboBox
    Friend WithEvents grpRebateAgreement As System.Windows.Forms.GroupBox
    Friend WithEvents tvRebateItems As System.Windows.Forms.TreeView
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnSelectRebateProduct As System.Windows.Forms.Button
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFaxNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents uccEffectiveDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents uccThrough As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtAgreementId As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
