Option Strict Off
Option Explicit On

Partial Class ctlSoleOwnershipBusiness
    Inherits AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTelephoneNo As System.Windows.Forms.Label
    Friend WithEvents umeMailingZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtMailingCity As System.Windows.Forms.TextBox
    Friend WithEvents lblMailAddr As System.Windows.Forms.Label
    Friend WithEvents btnSameAsResidence As System.Windows.Forms.Button
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblFaxNumber As System.Windows.Forms.Label
    Friend WithEvents grpContactName As WIC.Windows.Common.GroupBox
    Friend WithEvents lblFederalID As System.Windows.Forms.Label
    Friend WithEvents lblTradeName As System.Windows.Forms.Label
    Friend WithEvents txtTradeName As System.Windows.Forms.TextBox
    Friend WithEvents grpVendorAddress As WIC.Windows.Common.GroupBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSalutation As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents umeTelephoneNo As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents grpMail As WIC.Windows.Common.GroupBox
    Friend WithEvents lblMailingZip As System.Windows.Forms.Label
    Friend WithEvents lblMailingState As System.Windows.Forms.Label
    Friend WithEvents lblMailingCity As System.Windows.Forms.Label
    Friend WithEvents txtMailingAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents cboMailingState As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtSalutation As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents umeFaxNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFederalID As WIC.Windows.Common.UltraMaskedEditControl
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.umeTelephoneNo = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblTelephoneNo = New System.Windows.Forms.Label
        Me.grpMail = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboMailingState = New System.Windows.Forms.ComboBox
        Me.txtMailingAddress2 = New System.Windows.Forms.TextBox
        Me.umeMailingZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblMailingZip = New System.Windows.Forms.Label
        Me.lblMailingState = New System.Windows.Forms.Label
        Me.txtMailingCity = New System.Windows.Forms.TextBox
        Me.lblMailingCity = New System.Windows.Forms.Label
        Me.txtMailingAddress1 = New System.Windows.Forms.TextBox
        Me.lblMailAddr = New System.Windows.Forms.Label
        Me.btnSameAsResidence = New System.Windows.Forms.Button
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblFaxNumber = New System.Windows.Forms.Label
        Me.grpContactName = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.txtSalutation = New System.Windows.Forms.TextBox
        Me.lblSalutation = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblFederalID = New System.Windows.Forms.Label
        Me.lblTradeName = New System.Windows.Forms.Label
        Me.txtTradeName = New System.Windows.Forms.TextBox
        Me.grpVendorAddress = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lblState = New System.Windows.Forms.Label
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblZip = New System.Windows.Forms.Label
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblVendorAddress = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.umeFaxNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFederalID = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpMail.SuspendLayout()
        Me.grpContactName.SuspendLayout()
        Me.grpVendorAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'umeTelephoneNo
        '
        Me.umeTelephoneNo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephoneNo.InputMask = "999-999-9999"
        Me.umeTelephoneNo.Location = New System.Drawing.Point(136, 215)
        Me.umeTelephoneNo.Name = "umeTelephoneNo"
        Me.umeTelephoneNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephoneNo.Size = New System.Drawing.Size(136, 20)
        Me.umeTelephoneNo.TabIndex = 17
        Me.umeTelephoneNo.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeTelephoneNo.Tag = "TelephoneNo"
        Me.umeTelephoneNo.Text = "--"
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.Location = New System.Drawing.Point(24, 215)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(104, 23)
        Me.lblTelephoneNo.TabIndex = 27
        Me.lblTelephoneNo.Text = "Telephone"
        Me.lblTelephoneNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMail
        '
        Me.grpMail.Controls.Add(Me.cboMailingState)
        Me.grpMail.Controls.Add(Me.txtMailingAddress2)
        Me.grpMail.Controls.Add(Me.umeMailingZip)
        Me.grpMail.Controls.Add(Me.lblMailingZip)
        Me.grpMail.Controls.Add(Me.lblMailingState)
        Me.grpMail.Controls.Add(Me.txtMailingCity)
        Me.grpMail.Controls.Add(Me.lblMailingCity)
        Me.grpMail.Controls.Add(Me.txtMailingAddress1)
        Me.grpMail.Controls.Add(Me.lblMailAddr)
        Me.grpMail.Controls.Add(Me.btnSameAsResidence)
        Me.grpMail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMail.Location = New System.Drawing.Point(24, 127)
        Me.grpMail.Name = "grpMail"
        Me.grpMail.Size = New System.Drawing.Size(704, 80)
        Me.grpMail.TabIndex = 10
        Me.grpMail.TabStop = False
        Me.grpMail.Text = "Mail"
        '
        'cboMailingState
        '
        Me.cboMailingState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMailingState.ItemHeight = 14
        Me.cboMailingState.Location = New System.Drawing.Point(401, 48)
        Me.cboMailingState.Name = "cboMailingState"
        Me.cboMailingState.Size = New System.Drawing.Size(47, 21)
        Me.cboMailingState.TabIndex = 15
        Me.cboMailingState.Tag = "MailingState"
        '
        'txtMailingAddress2
        '
        Me.txtMailingAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress2.Location = New System.Drawing.Point(440, 21)
        Me.txtMailingAddress2.MaxLength = 50
        Me.txtMailingAddress2.Name = "txtMailingAddress2"
        Me.txtMailingAddress2.Size = New System.Drawing.Size(256, 20)
        Me.txtMailingAddress2.TabIndex = 13
        Me.txtMailingAddress2.Tag = "MailingAddress2"
        Me.txtMailingAddress2.Text = ""
        '
        'umeMailingZip
        '
        Me.umeMailingZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeMailingZip.InputMask = "99999-9999"
        Me.umeMailingZip.Location = New System.Drawing.Point(480, 48)
        Me.umeMailingZip.Name = "umeMailingZip"
        Me.umeMailingZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMailingZip.Size = New System.Drawing.Size(104, 20)
        Me.umeMailingZip.TabIndex = 16
        Me.umeMailingZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeMailingZip.Tag = "MailingZip"
        Me.umeMailingZip.Text = "-"
        '
        'lblMailingZip
        '
        Me.lblMailingZip.Location = New System.Drawing.Point(448, 48)
        Me.lblMailingZip.Name = "lblMailingZip"
        Me.lblMailingZip.Size = New System.Drawing.Size(24, 23)
        Me.lblMailingZip.TabIndex = 25
        Me.lblMailingZip.Text = "ZIP"
        Me.lblMailingZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMailingState
        '
        Me.lblMailingState.Location = New System.Drawing.Point(369, 48)
        Me.lblMailingState.Name = "lblMailingState"
        Me.lblMailingState.Size = New System.Drawing.Size(32, 23)
        Me.lblMailingState.TabIndex = 23
        Me.lblMailingState.Text = "State"
        Me.lblMailingState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingCity
        '
        Me.txtMailingCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingCity.Location = New System.Drawing.Point(161, 48)
        Me.txtMailingCity.MaxLength = 30
        Me.txtMailingCity.Name = "txtMailingCity"
        Me.txtMailingCity.Size = New System.Drawing.Size(204, 20)
        Me.txtMailingCity.TabIndex = 14
        Me.txtMailingCity.Tag = "MailingCity"
        Me.txtMailingCity.Text = ""
        '
        'lblMailingCity
        '
        Me.lblMailingCity.Location = New System.Drawing.Point(109, 48)
        Me.lblMailingCity.Name = "lblMailingCity"
        Me.lblMailingCity.Size = New System.Drawing.Size(48, 23)
        Me.lblMailingCity.TabIndex = 0
        Me.lblMailingCity.Text = "City"
        Me.lblMailingCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingAddress1
        '
        Me.txtMailingAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress1.Location = New System.Drawing.Point(161, 20)
        Me.txtMailingAddress1.MaxLength = 50
        Me.txtMailingAddress1.Name = "txtMailingAddress1"
        Me.txtMailingAddress1.Size = New System.Drawing.Size(272, 20)
        Me.txtMailingAddress1.TabIndex = 12
        Me.txtMailingAddress1.Tag = "MailingAddress1"
        Me.txtMailingAddress1.Text = ""
        '
        'lblMailAddr
        '
        Me.lblMailAddr.Location = New System.Drawing.Point(109, 20)
        Me.lblMailAddr.Name = "lblMailAddr"
        Me.lblMailAddr.Size = New System.Drawing.Size(48, 23)
        Me.lblMailAddr.TabIndex = 18
        Me.lblMailAddr.Text = "Address"
        Me.lblMailAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSameAsResidence
        '
        Me.btnSameAsResidence.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSameAsResidence.Location = New System.Drawing.Point(37, 24)
        Me.btnSameAsResidence.Name = "btnSameAsResidence"
        Me.btnSameAsResidence.Size = New System.Drawing.Size(64, 44)
        Me.btnSameAsResidence.TabIndex = 11
        Me.btnSameAsResidence.Text = "Same as &Physical"
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(480, 215)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(40, 23)
        Me.lblEmail.TabIndex = 31
        Me.lblEmail.Text = "E-mail"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.Location = New System.Drawing.Point(280, 215)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(72, 23)
        Me.lblFaxNumber.TabIndex = 29
        Me.lblFaxNumber.Text = "Fax Number"
        Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpContactName
        '
        Me.grpContactName.Controls.Add(Me.txtLastName)
        Me.grpContactName.Controls.Add(Me.lblLastName)
        Me.grpContactName.Controls.Add(Me.txtFirstName)
        Me.grpContactName.Controls.Add(Me.lblFirstName)
        Me.grpContactName.Controls.Add(Me.txtSalutation)
        Me.grpContactName.Controls.Add(Me.lblSalutation)
        Me.grpContactName.Controls.Add(Me.txtTitle)
        Me.grpContactName.Controls.Add(Me.lblTitle)
        Me.grpContactName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpContactName.Location = New System.Drawing.Point(24, 247)
        Me.grpContactName.Name = "grpContactName"
        Me.grpContactName.Size = New System.Drawing.Size(704, 56)
        Me.grpContactName.TabIndex = 20
        Me.grpContactName.TabStop = False
        Me.grpContactName.Text = "Contact Name"
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(592, 24)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(104, 20)
        Me.txtLastName.TabIndex = 24
        Me.txtLastName.Tag = "LastName"
        Me.txtLastName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(528, 24)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(64, 16)
        Me.lblLastName.TabIndex = 40
        Me.lblLastName.Text = "Last Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(352, 24)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(160, 20)
        Me.txtFirstName.TabIndex = 23
        Me.txtFirstName.Tag = "FirstName"
        Me.txtFirstName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(288, 24)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(64, 16)
        Me.lblFirstName.TabIndex = 38
        Me.lblFirstName.Text = "First Name"
        '
        'txtSalutation
        '
        Me.txtSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalutation.Location = New System.Drawing.Point(248, 24)
        Me.txtSalutation.MaxLength = 20
        Me.txtSalutation.Name = "txtSalutation"
        Me.txtSalutation.Size = New System.Drawing.Size(24, 20)
        Me.txtSalutation.TabIndex = 22
        Me.txtSalutation.Tag = "Salutation"
        Me.txtSalutation.Text = ""
        '
        'lblSalutation
        '
        Me.lblSalutation.Location = New System.Drawing.Point(184, 24)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(56, 16)
        Me.lblSalutation.TabIndex = 36
        Me.lblSalutation.Text = "Salutation"
        '
        'txtTitle
        '
        Me.txtTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitle.Location = New System.Drawing.Point(48, 24)
        Me.txtTitle.MaxLength = 20
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(120, 20)
        Me.txtTitle.TabIndex = 21
        Me.txtTitle.Tag = "Title"
        Me.txtTitle.Text = ""
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(16, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 16)
        Me.lblTitle.TabIndex = 34
        Me.lblTitle.Text = "Title"
        '
        'lblFederalID
        '
        Me.lblFederalID.Location = New System.Drawing.Point(520, 15)
        Me.lblFederalID.Name = "lblFederalID"
        Me.lblFederalID.Size = New System.Drawing.Size(104, 23)
        Me.lblFederalID.TabIndex = 2
        Me.lblFederalID.Text = "Federal ID Number"
        Me.lblFederalID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTradeName
        '
        Me.lblTradeName.Location = New System.Drawing.Point(24, 16)
        Me.lblTradeName.Name = "lblTradeName"
        Me.lblTradeName.Size = New System.Drawing.Size(106, 23)
        Me.lblTradeName.TabIndex = 0
        Me.lblTradeName.Text = "Trade Name (DBA)"
        Me.lblTradeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTradeName
        '
        Me.txtTradeName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTradeName.Location = New System.Drawing.Point(136, 15)
        Me.txtTradeName.MaxLength = 50
        Me.txtTradeName.Name = "txtTradeName"
        Me.txtTradeName.Size = New System.Drawing.Size(376, 20)
        Me.txtTradeName.TabIndex = 1
        Me.txtTradeName.Tag = "TradeName"
        Me.txtTradeName.Text = ""
        '
        'grpVendorAddress
        '
        Me.grpVendorAddress.Controls.Add(Me.cboState)
        Me.grpVendorAddress.Controls.Add(Me.lblState)
        Me.grpVendorAddress.Controls.Add(Me.umeZip)
        Me.grpVendorAddress.Controls.Add(Me.lblZip)
        Me.grpVendorAddress.Controls.Add(Me.cboCity)
        Me.grpVendorAddress.Controls.Add(Me.lblCity)
        Me.grpVendorAddress.Controls.Add(Me.cboCounty)
        Me.grpVendorAddress.Controls.Add(Me.lblCounty)
        Me.grpVendorAddress.Controls.Add(Me.txtAddress2)
        Me.grpVendorAddress.Controls.Add(Me.txtAddress1)
        Me.grpVendorAddress.Controls.Add(Me.lblVendorAddress)
        Me.grpVendorAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVendorAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpVendorAddress.Location = New System.Drawing.Point(24, 45)
        Me.grpVendorAddress.Name = "grpVendorAddress"
        Me.grpVendorAddress.Size = New System.Drawing.Size(704, 72)
        Me.grpVendorAddress.TabIndex = 3
        Me.grpVendorAddress.TabStop = False
        Me.grpVendorAddress.Text = "Vendor Address"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.ItemHeight = 14
        Me.cboState.Location = New System.Drawing.Point(648, 16)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(48, 21)
        Me.cboState.TabIndex = 6
        Me.cboState.Tag = "State"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(608, 16)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 23)
        Me.lblState.TabIndex = 8
        Me.lblState.Text = "State"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeZip.InputMask = "99999-9999"
        Me.umeZip.Location = New System.Drawing.Point(600, 40)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(96, 20)
        Me.umeZip.TabIndex = 9
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeZip.Tag = "Zip"
        Me.umeZip.Text = "-"
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(568, 40)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(24, 23)
        Me.lblZip.TabIndex = 14
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Enabled = False
        Me.cboCity.ItemHeight = 14
        Me.cboCity.Location = New System.Drawing.Point(320, 40)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(224, 21)
        Me.cboCity.TabIndex = 8
        Me.cboCity.Tag = "City"
        '
        'lblCity
        '
        Me.lblCity.Enabled = False
        Me.lblCity.Location = New System.Drawing.Point(288, 40)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 23)
        Me.lblCity.TabIndex = 12
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.ItemHeight = 14
        Me.cboCounty.Location = New System.Drawing.Point(64, 40)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(216, 21)
        Me.cboCounty.TabIndex = 7
        Me.cboCounty.Tag = "County"
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(16, 40)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(40, 23)
        Me.lblCounty.TabIndex = 10
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress2.Location = New System.Drawing.Point(320, 16)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress2.TabIndex = 5
        Me.txtAddress2.Tag = "Address2"
        Me.txtAddress2.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress1.Location = New System.Drawing.Point(64, 16)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress1.TabIndex = 4
        Me.txtAddress1.Tag = "Address1"
        Me.txtAddress1.Text = ""
        '
        'lblVendorAddress
        '
        Me.lblVendorAddress.Location = New System.Drawing.Point(8, 17)
        Me.lblVendorAddress.Name = "lblVendorAddress"
        Me.lblVendorAddress.Size = New System.Drawing.Size(48, 23)
        Me.lblVendorAddress.TabIndex = 5
        Me.lblVendorAddress.Text = "Address"
        Me.lblVendorAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(528, 216)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtEmail.TabIndex = 19
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.Text = ""
        '
        'umeFaxNumber
        '
        Me.umeFaxNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeFaxNumber.InputMask = "999-999-9999"
        Me.umeFaxNumber.Location = New System.Drawing.Point(360, 215)
        Me.umeFaxNumber.Name = "umeFaxNumber"
        Me.umeFaxNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFaxNumber.Size = New System.Drawing.Size(120, 20)
        Me.umeFaxNumber.TabIndex = 18
        Me.umeFaxNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeFaxNumber.Tag = "FaxNumber"
        Me.umeFaxNumber.Text = "--"
        '
        'umeFederalID
        '
        Me.umeFederalID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeFederalID.InputMask = "99-9999999"
        Me.umeFederalID.Location = New System.Drawing.Point(632, 15)
        Me.umeFederalID.Name = "umeFederalID"
        Me.umeFederalID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFederalID.Size = New System.Drawing.Size(96, 20)
        Me.umeFederalID.TabIndex = 2
        Me.umeFederalID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.umeFederalID.Tag = "FederalID"
        Me.umeFederalID.Text = "-"
        '
        'ctlSoleOwnershipBusiness
        '
        Me.Controls.Add(Me.umeFederalID)
        Me.Controls.Add(Me.umeFaxNumber)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.grpVendorAddress)
        Me.Controls.Add(Me.umeTelephoneNo)
        Me.Controls.Add(Me.lblTelephoneNo)
        Me.Controls.Add(Me.grpMail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblFaxNumber)
        Me.Controls.Add(Me.grpContactName)
        Me.Controls.Add(Me.lblFederalID)
        Me.Controls.Add(Me.lblTradeName)
        Me.Controls.Add(Me.txtTradeName)
        Me.Name = "ctlSoleOwnershipBusiness"
        Me.Size = New System.Drawing.Size(736, 416)
        Me.grpMail.ResumeLayout(False)
        Me.grpContactName.ResumeLayout(False)
        Me.grpVendorAddress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
