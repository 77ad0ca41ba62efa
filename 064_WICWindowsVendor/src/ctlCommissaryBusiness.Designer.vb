Option Explicit On 
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCommissaryBusiness
    Inherits AppWizUserControlBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpContactName As WIC.Windows.Common.GroupBox
    Friend WithEvents txtContactLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactLastName As System.Windows.Forms.Label
    Friend WithEvents txtContactFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactFirstName As System.Windows.Forms.Label
    Friend WithEvents txtContactSalutation As System.Windows.Forms.TextBox
    Friend WithEvents lblContactSalutation As System.Windows.Forms.Label
    Friend WithEvents txtContactTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblContactTitle As System.Windows.Forms.Label
    Friend WithEvents txtMailingCity As System.Windows.Forms.TextBox
    Friend WithEvents lblMailingCity As System.Windows.Forms.Label
    Friend WithEvents lblMailingZIP As System.Windows.Forms.Label
    Friend WithEvents txtMailingAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblMailingAddress As System.Windows.Forms.Label
    Friend WithEvents txtTradeNameofBusiness As System.Windows.Forms.TextBox
    Friend WithEvents lblTradeNameofBusiness As System.Windows.Forms.Label
    Friend WithEvents grpAuthorizedAgent As WIC.Windows.Common.GroupBox
    Friend WithEvents txtAgentLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblAgentLastName As System.Windows.Forms.Label
    Friend WithEvents txtAgentFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblAgentFirstName As System.Windows.Forms.Label
    Friend WithEvents txtAgentSalutation As System.Windows.Forms.TextBox
    Friend WithEvents lblAgentSalutation As System.Windows.Forms.Label
    Friend WithEvents txtAgentTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblAgentTitle As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents grpAddress As WIC.Windows.Common.GroupBox
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents cboMailingState As System.Windows.Forms.ComboBox
    Friend WithEvents lblMailingState As System.Windows.Forms.Label
    Friend WithEvents lblFaxNumber As System.Windows.Forms.Label
    Friend WithEvents umeFaxNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpContactName = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtContactLastName = New System.Windows.Forms.TextBox
        Me.lblContactLastName = New System.Windows.Forms.Label
        Me.txtContactFirstName = New System.Windows.Forms.TextBox
        Me.lblContactFirstName = New System.Windows.Forms.Label
        Me.txtContactSalutation = New System.Windows.Forms.TextBox
        Me.lblContactSalutation = New System.Windows.Forms.Label
        Me.txtContactTitle = New System.Windows.Forms.TextBox
        Me.lblContactTitle = New System.Windows.Forms.Label
        Me.grpAddress = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtMailingCity = New System.Windows.Forms.TextBox
        Me.lblMailingCity = New System.Windows.Forms.Label
        Me.lblMailingZIP = New System.Windows.Forms.Label
        Me.txtMailingAddress2 = New System.Windows.Forms.TextBox
        Me.txtMailingAddress1 = New System.Windows.Forms.TextBox
        Me.lblMailingAddress = New System.Windows.Forms.Label
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblMailingState = New System.Windows.Forms.Label
        Me.cboMailingState = New System.Windows.Forms.ComboBox
        Me.txtTradeNameofBusiness = New System.Windows.Forms.TextBox
        Me.lblTradeNameofBusiness = New System.Windows.Forms.Label
        Me.grpAuthorizedAgent = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtAgentLastName = New System.Windows.Forms.TextBox
        Me.lblAgentLastName = New System.Windows.Forms.Label
        Me.txtAgentFirstName = New System.Windows.Forms.TextBox
        Me.lblAgentFirstName = New System.Windows.Forms.Label
        Me.txtAgentSalutation = New System.Windows.Forms.TextBox
        Me.lblAgentSalutation = New System.Windows.Forms.Label
        Me.txtAgentTitle = New System.Windows.Forms.TextBox
        Me.lblAgentTitle = New System.Windows.Forms.Label
        Me.lblTelephoneNumber = New System.Windows.Forms.Label
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblFaxNumber = New System.Windows.Forms.Label
        Me.umeFaxNumber = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.grpContactName.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.grpAuthorizedAgent.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpContactName
        '
        Me.grpContactName.Controls.Add(Me.txtContactLastName)
        Me.grpContactName.Controls.Add(Me.lblContactLastName)
        Me.grpContactName.Controls.Add(Me.txtContactFirstName)
        Me.grpContactName.Controls.Add(Me.lblContactFirstName)
        Me.grpContactName.Controls.Add(Me.txtContactSalutation)
        Me.grpContactName.Controls.Add(Me.lblContactSalutation)
        Me.grpContactName.Controls.Add(Me.txtContactTitle)
        Me.grpContactName.Controls.Add(Me.lblContactTitle)
        Me.grpContactName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpContactName.Location = New System.Drawing.Point(25, 170)
        Me.grpContactName.Name = "grpContactName"
        Me.grpContactName.Size = New System.Drawing.Size(684, 52)
        Me.grpContactName.TabIndex = 11
        Me.grpContactName.TabStop = False
        Me.grpContactName.Text = "Contact Name"
        '
        'txtContactLastName
        '
        Me.txtContactLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactLastName.Location = New System.Drawing.Point(496, 20)
        Me.txtContactLastName.MaxLength = 25
        Me.txtContactLastName.Name = "txtContactLastName"
        Me.txtContactLastName.Size = New System.Drawing.Size(176, 20)
        Me.txtContactLastName.TabIndex = 15
        Me.txtContactLastName.Tag = "LastName"
        Me.txtContactLastName.Text = ""
        '
        'lblContactLastName
        '
        Me.lblContactLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactLastName.Location = New System.Drawing.Point(432, 20)
        Me.lblContactLastName.Name = "lblContactLastName"
        Me.lblContactLastName.Size = New System.Drawing.Size(60, 23)
        Me.lblContactLastName.TabIndex = 6
        Me.lblContactLastName.Text = "Last Name"
        Me.lblContactLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactFirstName
        '
        Me.txtContactFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactFirstName.Location = New System.Drawing.Point(296, 20)
        Me.txtContactFirstName.MaxLength = 20
        Me.txtContactFirstName.Name = "txtContactFirstName"
        Me.txtContactFirstName.Size = New System.Drawing.Size(132, 20)
        Me.txtContactFirstName.TabIndex = 14
        Me.txtContactFirstName.Tag = "FirstName"
        Me.txtContactFirstName.Text = ""
        '
        'lblContactFirstName
        '
        Me.lblContactFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactFirstName.Location = New System.Drawing.Point(232, 20)
        Me.lblContactFirstName.Name = "lblContactFirstName"
        Me.lblContactFirstName.Size = New System.Drawing.Size(60, 23)
        Me.lblContactFirstName.TabIndex = 4
        Me.lblContactFirstName.Text = "First Name"
        Me.lblContactFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactSalutation
        '
        Me.txtContactSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactSalutation.Location = New System.Drawing.Point(196, 20)
        Me.txtContactSalutation.Name = "txtContactSalutation"
        Me.txtContactSalutation.Size = New System.Drawing.Size(32, 20)
        Me.txtContactSalutation.TabIndex = 13
        Me.txtContactSalutation.Text = ""
        '
        'lblContactSalutation
        '
        Me.lblContactSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactSalutation.Location = New System.Drawing.Point(136, 20)
        Me.lblContactSalutation.Name = "lblContactSalutation"
        Me.lblContactSalutation.Size = New System.Drawing.Size(56, 23)
        Me.lblContactSalutation.TabIndex = 2
        Me.lblContactSalutation.Text = "Salutation"
        Me.lblContactSalutation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContactTitle
        '
        Me.txtContactTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactTitle.Location = New System.Drawing.Point(44, 20)
        Me.txtContactTitle.MaxLength = 20
        Me.txtContactTitle.Name = "txtContactTitle"
        Me.txtContactTitle.Size = New System.Drawing.Size(88, 20)
        Me.txtContactTitle.TabIndex = 12
        Me.txtContactTitle.Text = ""
        '
        'lblContactTitle
        '
        Me.lblContactTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactTitle.Location = New System.Drawing.Point(12, 20)
        Me.lblContactTitle.Name = "lblContactTitle"
        Me.lblContactTitle.Size = New System.Drawing.Size(28, 23)
        Me.lblContactTitle.TabIndex = 0
        Me.lblContactTitle.Text = "Title"
        Me.lblContactTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.txtMailingCity)
        Me.grpAddress.Controls.Add(Me.lblMailingCity)
        Me.grpAddress.Controls.Add(Me.lblMailingZIP)
        Me.grpAddress.Controls.Add(Me.txtMailingAddress2)
        Me.grpAddress.Controls.Add(Me.txtMailingAddress1)
        Me.grpAddress.Controls.Add(Me.lblMailingAddress)
        Me.grpAddress.Controls.Add(Me.umeZip)
        Me.grpAddress.Controls.Add(Me.lblMailingState)
        Me.grpAddress.Controls.Add(Me.cboMailingState)
        Me.grpAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAddress.Location = New System.Drawing.Point(25, 58)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Size = New System.Drawing.Size(684, 80)
        Me.grpAddress.TabIndex = 2
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Address"
        '
        'txtMailingCity
        '
        Me.txtMailingCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingCity.Location = New System.Drawing.Point(64, 48)
        Me.txtMailingCity.MaxLength = 30
        Me.txtMailingCity.Name = "txtMailingCity"
        Me.txtMailingCity.Size = New System.Drawing.Size(216, 20)
        Me.txtMailingCity.TabIndex = 6
        Me.txtMailingCity.Tag = "City"
        Me.txtMailingCity.Text = ""
        '
        'lblMailingCity
        '
        Me.lblMailingCity.Location = New System.Drawing.Point(12, 48)
        Me.lblMailingCity.Name = "lblMailingCity"
        Me.lblMailingCity.Size = New System.Drawing.Size(48, 23)
        Me.lblMailingCity.TabIndex = 5
        Me.lblMailingCity.Text = "City"
        Me.lblMailingCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMailingZIP
        '
        Me.lblMailingZIP.Location = New System.Drawing.Point(284, 48)
        Me.lblMailingZIP.Name = "lblMailingZIP"
        Me.lblMailingZIP.Size = New System.Drawing.Size(24, 23)
        Me.lblMailingZIP.TabIndex = 7
        Me.lblMailingZIP.Text = "ZIP"
        Me.lblMailingZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingAddress2
        '
        Me.txtMailingAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress2.Location = New System.Drawing.Point(357, 20)
        Me.txtMailingAddress2.MaxLength = 50
        Me.txtMailingAddress2.Name = "txtMailingAddress2"
        Me.txtMailingAddress2.Size = New System.Drawing.Size(227, 20)
        Me.txtMailingAddress2.TabIndex = 4
        Me.txtMailingAddress2.Text = ""
        '
        'txtMailingAddress1
        '
        Me.txtMailingAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress1.Location = New System.Drawing.Point(64, 20)
        Me.txtMailingAddress1.MaxLength = 50
        Me.txtMailingAddress1.Name = "txtMailingAddress1"
        Me.txtMailingAddress1.Size = New System.Drawing.Size(288, 20)
        Me.txtMailingAddress1.TabIndex = 3
        Me.txtMailingAddress1.Tag = "Address"
        Me.txtMailingAddress1.Text = ""
        '
        'lblMailingAddress
        '
        Me.lblMailingAddress.Location = New System.Drawing.Point(12, 20)
        Me.lblMailingAddress.Name = "lblMailingAddress"
        Me.lblMailingAddress.Size = New System.Drawing.Size(48, 23)
        Me.lblMailingAddress.TabIndex = 0
        Me.lblMailingAddress.Text = "Address"
        Me.lblMailingAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeZip.InputMask = "#####-9999"
        Me.umeZip.Location = New System.Drawing.Point(312, 49)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PadChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(72, 20)
        Me.umeZip.TabIndex = 7
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeZip.Tag = "Zip"
        Me.umeZip.Text = "-"
        '
        'lblMailingState
        '
        Me.lblMailingState.Location = New System.Drawing.Point(589, 19)
        Me.lblMailingState.Name = "lblMailingState"
        Me.lblMailingState.Size = New System.Drawing.Size(32, 23)
        Me.lblMailingState.TabIndex = 3
        Me.lblMailingState.Text = "State"
        Me.lblMailingState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMailingState
        '
        Me.cboMailingState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMailingState.Location = New System.Drawing.Point(629, 19)
        Me.cboMailingState.Name = "cboMailingState"
        Me.cboMailingState.Size = New System.Drawing.Size(44, 21)
        Me.cboMailingState.TabIndex = 5
        Me.cboMailingState.Tag = "State"
        '
        'txtTradeNameofBusiness
        '
        Me.txtTradeNameofBusiness.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTradeNameofBusiness.Location = New System.Drawing.Point(161, 26)
        Me.txtTradeNameofBusiness.MaxLength = 50
        Me.txtTradeNameofBusiness.Name = "txtTradeNameofBusiness"
        Me.txtTradeNameofBusiness.Size = New System.Drawing.Size(320, 20)
        Me.txtTradeNameofBusiness.TabIndex = 1
        Me.txtTradeNameofBusiness.Tag = "TradeName"
        Me.txtTradeNameofBusiness.Text = ""
        '
        'lblTradeNameofBusiness
        '
        Me.lblTradeNameofBusiness.Location = New System.Drawing.Point(25, 26)
        Me.lblTradeNameofBusiness.Name = "lblTradeNameofBusiness"
        Me.lblTradeNameofBusiness.Size = New System.Drawing.Size(128, 23)
        Me.lblTradeNameofBusiness.TabIndex = 0
        Me.lblTradeNameofBusiness.Text = "Trade Name of Business"
        Me.lblTradeNameofBusiness.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAuthorizedAgent
        '
        Me.grpAuthorizedAgent.Controls.Add(Me.txtAgentLastName)
        Me.grpAuthorizedAgent.Controls.Add(Me.lblAgentLastName)
        Me.grpAuthorizedAgent.Controls.Add(Me.txtAgentFirstName)
        Me.grpAuthorizedAgent.Controls.Add(Me.lblAgentFirstName)
        Me.grpAuthorizedAgent.Controls.Add(Me.txtAgentSalutation)
        Me.grpAuthorizedAgent.Controls.Add(Me.lblAgentSalutation)
        Me.grpAuthorizedAgent.Controls.Add(Me.txtAgentTitle)
        Me.grpAuthorizedAgent.Controls.Add(Me.lblAgentTitle)
        Me.grpAuthorizedAgent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAuthorizedAgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAuthorizedAgent.Location = New System.Drawing.Point(25, 234)
        Me.grpAuthorizedAgent.Name = "grpAuthorizedAgent"
        Me.grpAuthorizedAgent.Size = New System.Drawing.Size(684, 52)
        Me.grpAuthorizedAgent.TabIndex = 16
        Me.grpAuthorizedAgent.TabStop = False
        Me.grpAuthorizedAgent.Text = "Authorized Agent"
        '
        'txtAgentLastName
        '
        Me.txtAgentLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgentLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgentLastName.Location = New System.Drawing.Point(496, 20)
        Me.txtAgentLastName.MaxLength = 25
        Me.txtAgentLastName.Name = "txtAgentLastName"
        Me.txtAgentLastName.Size = New System.Drawing.Size(176, 20)
        Me.txtAgentLastName.TabIndex = 20
        Me.txtAgentLastName.Tag = "LastAgent"
        Me.txtAgentLastName.Text = ""
        '
        'lblAgentLastName
        '
        Me.lblAgentLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgentLastName.Location = New System.Drawing.Point(432, 20)
        Me.lblAgentLastName.Name = "lblAgentLastName"
        Me.lblAgentLastName.Size = New System.Drawing.Size(60, 23)
        Me.lblAgentLastName.TabIndex = 6
        Me.lblAgentLastName.Text = "Last Name"
        Me.lblAgentLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgentFirstName
        '
        Me.txtAgentFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgentFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgentFirstName.Location = New System.Drawing.Point(296, 20)
        Me.txtAgentFirstName.MaxLength = 20
        Me.txtAgentFirstName.Name = "txtAgentFirstName"
        Me.txtAgentFirstName.Size = New System.Drawing.Size(132, 20)
        Me.txtAgentFirstName.TabIndex = 19
        Me.txtAgentFirstName.Tag = "FirstAgent"
        Me.txtAgentFirstName.Text = ""
        '
        'lblAgentFirstName
        '
        Me.lblAgentFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgentFirstName.Location = New System.Drawing.Point(232, 20)
        Me.lblAgentFirstName.Name = "lblAgentFirstName"
        Me.lblAgentFirstName.Size = New System.Drawing.Size(60, 23)
        Me.lblAgentFirstName.TabIndex = 4
        Me.lblAgentFirstName.Text = "First Name"
        Me.lblAgentFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgentSalutation
        '
        Me.txtAgentSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgentSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgentSalutation.Location = New System.Drawing.Point(196, 20)
        Me.txtAgentSalutation.Name = "txtAgentSalutation"
        Me.txtAgentSalutation.Size = New System.Drawing.Size(32, 20)
        Me.txtAgentSalutation.TabIndex = 18
        Me.txtAgentSalutation.Text = ""
        '
        'lblAgentSalutation
        '
        Me.lblAgentSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgentSalutation.Location = New System.Drawing.Point(136, 20)
        Me.lblAgentSalutation.Name = "lblAgentSalutation"
        Me.lblAgentSalutation.Size = New System.Drawing.Size(56, 23)
        Me.lblAgentSalutation.TabIndex = 2
        Me.lblAgentSalutation.Text = "Salutation"
        Me.lblAgentSalutation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgentTitle
        '
        Me.txtAgentTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgentTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgentTitle.Location = New System.Drawing.Point(44, 20)
        Me.txtAgentTitle.MaxLength = 20
        Me.txtAgentTitle.Name = "txtAgentTitle"
        Me.txtAgentTitle.Size = New System.Drawing.Size(88, 20)
        Me.txtAgentTitle.TabIndex = 17
        Me.txtAgentTitle.Text = ""
        '
        'lblAgentTitle
        '
        Me.lblAgentTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgentTitle.Location = New System.Drawing.Point(12, 20)
        Me.lblAgentTitle.Name = "lblAgentTitle"
        Me.lblAgentTitle.Size = New System.Drawing.Size(28, 23)
        Me.lblAgentTitle.TabIndex = 0
        Me.lblAgentTitle.Text = "Title"
        Me.lblAgentTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(25, 146)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(104, 23)
        Me.lblTelephoneNumber.TabIndex = 3
        Me.lblTelephoneNumber.Text = "Telephone"
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeTelephone
        '
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(137, 146)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.PadChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.umeTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone.TabIndex = 8
        Me.umeTelephone.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone.Tag = "Telephone"
        Me.umeTelephone.Text = "--"
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.Location = New System.Drawing.Point(225, 146)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(72, 23)
        Me.lblFaxNumber.TabIndex = 5
        Me.lblFaxNumber.Text = "Fax Number"
        Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeFaxNumber
        '
        Me.umeFaxNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeFaxNumber.InputMask = "999-999-9999"
        Me.umeFaxNumber.Location = New System.Drawing.Point(305, 146)
        Me.umeFaxNumber.Name = "umeFaxNumber"
        Me.umeFaxNumber.PadChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.umeFaxNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeFaxNumber.Size = New System.Drawing.Size(80, 20)
        Me.umeFaxNumber.TabIndex = 9
        Me.umeFaxNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeFaxNumber.Tag = "Fax"
        Me.umeFaxNumber.Text = "--"
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(393, 146)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(48, 23)
        Me.lblEmail.TabIndex = 7
        Me.lblEmail.Text = "E-mail"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(449, 146)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(232, 20)
        Me.txtEmail.TabIndex = 10
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.Text = ""
        '
        'ctlCommissaryBusiness
        '
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.umeFaxNumber)
        Me.Controls.Add(Me.lblFaxNumber)
        Me.Controls.Add(Me.umeTelephone)
        Me.Controls.Add(Me.lblTelephoneNumber)
        Me.Controls.Add(Me.grpAuthorizedAgent)
        Me.Controls.Add(Me.grpContactName)
        Me.Controls.Add(Me.grpAddress)
        Me.Controls.Add(Me.txtTradeNameofBusiness)
        Me.Controls.Add(Me.lblTradeNameofBusiness)
        Me.Controls.Add(Me.lblEmail)
        Me.Name = "ctlCommissaryBusiness"
        Me.Size = New System.Drawing.Size(736, 416)
        Me.grpContactName.ResumeLayout(False)
        Me.grpAddress.ResumeLayout(False)
        Me.grpAuthorizedAgent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
