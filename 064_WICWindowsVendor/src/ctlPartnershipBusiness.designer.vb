Partial Class ctlPartnershipBusiness
    Inherits WIC.Windows.Vendor.AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents umeFederalID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeFaxNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents grpVendorAddress As WIC.Windows.Common.GroupBox
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorAddress As System.Windows.Forms.Label
    Friend WithEvents umeTelephoneNo As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblTelephoneNo As System.Windows.Forms.Label
    Friend WithEvents lblFederalID As System.Windows.Forms.Label
    Friend WithEvents grpContactName As WIC.Windows.Common.GroupBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtSalutation As System.Windows.Forms.TextBox
    Friend WithEvents lblSalutation As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblTradeName As System.Windows.Forms.Label
    Friend WithEvents txtTradeName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblFaxNumber As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.umeFederalID = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeFaxNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpVendorAddress = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblZip = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblVendorAddress = New System.Windows.Forms.Label
        Me.umeTelephoneNo = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblTelephoneNo = New System.Windows.Forms.Label
        Me.lblFederalID = New System.Windows.Forms.Label
        Me.grpContactName = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.txtSalutation = New System.Windows.Forms.TextBox
        Me.lblSalutation = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblTradeName = New System.Windows.Forms.Label
        Me.txtTradeName = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblFaxNumber = New System.Windows.Forms.Label
        Me.grpVendorAddress.SuspendLayout()
        Me.grpContactName.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(528, 128)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtEmail.TabIndex = 10
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.Text = ""
        '
        'umeFederalID
        '
        Me.umeFederalID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Numeric
        Me.umeFederalID.InputMask = "99-9999999"
        Me.umeFederalID.Location = New System.Drawing.Point(624, 14)
        Me.umeFederalID.Name = "umeFederalID"
        Me.umeFederalID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFederalID.Size = New System.Drawing.Size(96, 20)
        Me.umeFederalID.TabIndex = 2
        Me.umeFederalID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeFederalID.Tag = "FederalID"
        Me.umeFederalID.Text = "-"
        '
        'umeFaxNumber
        '
        Me.umeFaxNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Numeric
        Me.umeFaxNumber.InputMask = "999-999-9999"
        Me.umeFaxNumber.Location = New System.Drawing.Point(352, 128)
        Me.umeFaxNumber.Name = "umeFaxNumber"
        Me.umeFaxNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFaxNumber.Size = New System.Drawing.Size(120, 20)
        Me.umeFaxNumber.TabIndex = 9
        Me.umeFaxNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeFaxNumber.Tag = "FaxNumber"
        Me.umeFaxNumber.Text = "--"
        '
        'grpVendorAddress
        '
        Me.grpVendorAddress.Controls.Add(Me.txtCity)
        Me.grpVendorAddress.Controls.Add(Me.umeZip)
        Me.grpVendorAddress.Controls.Add(Me.lblZip)
        Me.grpVendorAddress.Controls.Add(Me.lblCity)
        Me.grpVendorAddress.Controls.Add(Me.txtAddress2)
        Me.grpVendorAddress.Controls.Add(Me.txtAddress1)
        Me.grpVendorAddress.Controls.Add(Me.lblVendorAddress)
        Me.grpVendorAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVendorAddress.Location = New System.Drawing.Point(16, 46)
        Me.grpVendorAddress.Name = "grpVendorAddress"
        Me.grpVendorAddress.Size = New System.Drawing.Size(704, 72)
        Me.grpVendorAddress.TabIndex = 3
        Me.grpVendorAddress.TabStop = False
        Me.grpVendorAddress.Text = "Vendor Address"
        '
        'txtCity
        '
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Location = New System.Drawing.Point(64, 40)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(248, 20)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "City"
        Me.txtCity.Text = ""
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Numeric
        Me.umeZip.InputMask = "99999-9999"
        Me.umeZip.Location = New System.Drawing.Point(352, 40)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(96, 20)
        Me.umeZip.TabIndex = 7
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeZip.Tag = "Zip"
        Me.umeZip.Text = "-"
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(320, 40)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(24, 20)
        Me.lblZip.TabIndex = 10
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(32, 40)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 20)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress2.Location = New System.Drawing.Point(384, 16)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(312, 20)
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
        Me.txtAddress1.Size = New System.Drawing.Size(312, 20)
        Me.txtAddress1.TabIndex = 4
        Me.txtAddress1.Tag = "Address1"
        Me.txtAddress1.Text = ""
        '
        'lblVendorAddress
        '
        Me.lblVendorAddress.Location = New System.Drawing.Point(10, 16)
        Me.lblVendorAddress.Name = "lblVendorAddress"
        Me.lblVendorAddress.Size = New System.Drawing.Size(48, 20)
        Me.lblVendorAddress.TabIndex = 5
        Me.lblVendorAddress.Text = "Address"
        Me.lblVendorAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeTelephoneNo
        '
        Me.umeTelephoneNo.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Numeric
        Me.umeTelephoneNo.InputMask = "999-999-9999"
        Me.umeTelephoneNo.Location = New System.Drawing.Point(128, 128)
        Me.umeTelephoneNo.Name = "umeTelephoneNo"
        Me.umeTelephoneNo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephoneNo.Size = New System.Drawing.Size(136, 20)
        Me.umeTelephoneNo.TabIndex = 8
        Me.umeTelephoneNo.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephoneNo.Tag = "TelephoneNo"
        Me.umeTelephoneNo.Text = "--"
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.Location = New System.Drawing.Point(20, 128)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(104, 20)
        Me.lblTelephoneNo.TabIndex = 12
        Me.lblTelephoneNo.Text = "Telephone"
        Me.lblTelephoneNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFederalID
        '
        Me.lblFederalID.Location = New System.Drawing.Point(515, 14)
        Me.lblFederalID.Name = "lblFederalID"
        Me.lblFederalID.Size = New System.Drawing.Size(104, 20)
        Me.lblFederalID.TabIndex = 2
        Me.lblFederalID.Text = "Federal ID Number"
        Me.lblFederalID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.grpContactName.Location = New System.Drawing.Point(16, 160)
        Me.grpContactName.Name = "grpContactName"
        Me.grpContactName.Size = New System.Drawing.Size(704, 56)
        Me.grpContactName.TabIndex = 11
        Me.grpContactName.TabStop = False
        Me.grpContactName.Text = "Contact Name"
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(520, 24)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(168, 20)
        Me.txtLastName.TabIndex = 15
        Me.txtLastName.Tag = "LastName"
        Me.txtLastName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(459, 24)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(64, 16)
        Me.lblLastName.TabIndex = 25
        Me.lblLastName.Text = "Last Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(328, 24)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(128, 20)
        Me.txtFirstName.TabIndex = 14
        Me.txtFirstName.Tag = "FirstName"
        Me.txtFirstName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(264, 24)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(65, 20)
        Me.lblFirstName.TabIndex = 23
        Me.lblFirstName.Text = "First Name"
        '
        'txtSalutation
        '
        Me.txtSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalutation.Location = New System.Drawing.Point(232, 24)
        Me.txtSalutation.MaxLength = 20
        Me.txtSalutation.Name = "txtSalutation"
        Me.txtSalutation.Size = New System.Drawing.Size(24, 20)
        Me.txtSalutation.TabIndex = 13
        Me.txtSalutation.Tag = "Salutation"
        Me.txtSalutation.Text = ""
        '
        'lblSalutation
        '
        Me.lblSalutation.Location = New System.Drawing.Point(177, 24)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(56, 20)
        Me.lblSalutation.TabIndex = 21
        Me.lblSalutation.Text = "Salutation"
        '
        'txtTitle
        '
        Me.txtTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitle.Location = New System.Drawing.Point(48, 24)
        Me.txtTitle.MaxLength = 20
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(120, 20)
        Me.txtTitle.TabIndex = 12
        Me.txtTitle.Tag = "Title"
        Me.txtTitle.Text = ""
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(17, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 20)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Title"
        '
        'lblTradeName
        '
        Me.lblTradeName.Location = New System.Drawing.Point(16, 14)
        Me.lblTradeName.Name = "lblTradeName"
        Me.lblTradeName.Size = New System.Drawing.Size(106, 20)
        Me.lblTradeName.TabIndex = 0
        Me.lblTradeName.Text = "Trade Name (DBA)"
        Me.lblTradeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTradeName
        '
        Me.txtTradeName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTradeName.Location = New System.Drawing.Point(128, 14)
        Me.txtTradeName.MaxLength = 50
        Me.txtTradeName.Name = "txtTradeName"
        Me.txtTradeName.Size = New System.Drawing.Size(376, 20)
        Me.txtTradeName.TabIndex = 1
        Me.txtTradeName.Tag = "TradeName"
        Me.txtTradeName.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(485, 128)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(40, 20)
        Me.lblEmail.TabIndex = 16
        Me.lblEmail.Text = "E-mail"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.Location = New System.Drawing.Point(275, 128)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(72, 20)
        Me.lblFaxNumber.TabIndex = 14
        Me.lblFaxNumber.Text = "Fax Number"
        Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlPartnershipBusiness
        '
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.umeFederalID)
        Me.Controls.Add(Me.umeFaxNumber)
        Me.Controls.Add(Me.grpVendorAddress)
        Me.Controls.Add(Me.umeTelephoneNo)
        Me.Controls.Add(Me.lblTelephoneNo)
        Me.Controls.Add(Me.lblFederalID)
        Me.Controls.Add(Me.grpContactName)
        Me.Controls.Add(Me.lblTradeName)
        Me.Controls.Add(Me.txtTradeName)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblFaxNumber)
        Me.Name = "ctlPartnershipBusiness"
        Me.Size = New System.Drawing.Size(736, 240)
        Me.grpVendorAddress.ResumeLayout(False)
        Me.grpContactName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
