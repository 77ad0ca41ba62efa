<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSoleOwnershipOwner
    Inherits AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblMailingZIP As System.Windows.Forms.Label
    Friend WithEvents cboMailingState As System.Windows.Forms.ComboBox
    Friend WithEvents lblMailingState As System.Windows.Forms.Label
    Friend WithEvents txtMailingCity As System.Windows.Forms.TextBox
    Friend WithEvents lblMailingCity As System.Windows.Forms.Label
    Friend WithEvents grpMailingAddress As WIC.Windows.Common.GroupBox
    Friend WithEvents grpOwnerInformation As WIC.Windows.Common.GroupBox
    Friend WithEvents lblMiddleName As System.Windows.Forms.Label
    Friend WithEvents lblSocialSecurityNumber As System.Windows.Forms.Label
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtSalutation As System.Windows.Forms.TextBox
    Friend WithEvents lblSalutation As System.Windows.Forms.Label
    Friend WithEvents txtMailingAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblMailingAddress As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents umeSocialSecurityNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpOwnerInformation = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblTelephoneNumber = New System.Windows.Forms.Label()
        Me.lblSocialSecurityNumber = New System.Windows.Forms.Label()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.lblMiddleName = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txtSalutation = New System.Windows.Forms.TextBox()
        Me.lblSalutation = New System.Windows.Forms.Label()
        Me.umeSocialSecurityNumber = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.grpMailingAddress = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtMailingAddress = New System.Windows.Forms.TextBox()
        Me.lblMailingAddress = New System.Windows.Forms.Label()
        Me.lblMailingZIP = New System.Windows.Forms.Label()
        Me.cboMailingState = New System.Windows.Forms.ComboBox()
        Me.lblMailingState = New System.Windows.Forms.Label()
        Me.txtMailingCity = New System.Windows.Forms.TextBox()
        Me.lblMailingCity = New System.Windows.Forms.Label()
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.grpOwnerInformation.SuspendLayout()
        Me.grpMailingAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOwnerInformation
        '
        Me.grpOwnerInformation.Controls.Add(Me.lblTelephoneNumber)
        Me.grpOwnerInformation.Controls.Add(Me.lblSocialSecurityNumber)
        Me.grpOwnerInformation.Controls.Add(Me.txtMiddleName)
        Me.grpOwnerInformation.Controls.Add(Me.lblMiddleName)
        Me.grpOwnerInformation.Controls.Add(Me.txtLastName)
        Me.grpOwnerInformation.Controls.Add(Me.lblLastName)
        Me.grpOwnerInformation.Controls.Add(Me.txtFirstName)
        Me.grpOwnerInformation.Controls.Add(Me.lblFirstName)
        Me.grpOwnerInformation.Controls.Add(Me.txtSalutation)
        Me.grpOwnerInformation.Controls.Add(Me.lblSalutation)
        Me.grpOwnerInformation.Controls.Add(Me.umeSocialSecurityNumber)
        Me.grpOwnerInformation.Controls.Add(Me.umeTelephone)
        Me.grpOwnerInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOwnerInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOwnerInformation.Location = New System.Drawing.Point(8, 8)
        Me.grpOwnerInformation.Name = "grpOwnerInformation"
        Me.grpOwnerInformation.Size = New System.Drawing.Size(685, 80)
        Me.grpOwnerInformation.TabIndex = 1
        Me.grpOwnerInformation.TabStop = False
        Me.grpOwnerInformation.Text = "Owner Information"
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(112, 48)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(104, 23)
        Me.lblTelephoneNumber.TabIndex = 8
        Me.lblTelephoneNumber.Text = "Telephone"
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSocialSecurityNumber
        '
        Me.lblSocialSecurityNumber.Location = New System.Drawing.Point(308, 48)
        Me.lblSocialSecurityNumber.Name = "lblSocialSecurityNumber"
        Me.lblSocialSecurityNumber.Size = New System.Drawing.Size(124, 23)
        Me.lblSocialSecurityNumber.TabIndex = 10
        Me.lblSocialSecurityNumber.Text = "Social Security Number"
        Me.lblSocialSecurityNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMiddleName
        '
        Me.txtMiddleName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(288, 20)
        Me.txtMiddleName.MaxLength = 20
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(132, 20)
        Me.txtMiddleName.TabIndex = 3
        Me.txtMiddleName.Text = ""
        '
        'lblMiddleName
        '
        Me.lblMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMiddleName.Location = New System.Drawing.Point(212, 20)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(72, 23)
        Me.lblMiddleName.TabIndex = 2
        Me.lblMiddleName.Text = "Middle Name"
        Me.lblMiddleName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(488, 20)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(184, 20)
        Me.txtLastName.TabIndex = 4
        Me.txtLastName.Tag = "LastName"
        Me.txtLastName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(424, 20)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(60, 23)
        Me.lblLastName.TabIndex = 4
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(76, 20)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(132, 20)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "First"
        Me.txtFirstName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(12, 20)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(60, 23)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalutation
        '
        Me.txtSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalutation.Location = New System.Drawing.Point(76, 48)
        Me.txtSalutation.Name = "txtSalutation"
        Me.txtSalutation.Size = New System.Drawing.Size(32, 20)
        Me.txtSalutation.TabIndex = 5
        Me.txtSalutation.Text = ""
        '
        'lblSalutation
        '
        Me.lblSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalutation.Location = New System.Drawing.Point(12, 48)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(60, 23)
        Me.lblSalutation.TabIndex = 6
        Me.lblSalutation.Text = "Salutation"
        Me.lblSalutation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeSocialSecurityNumber
        '
        Me.umeSocialSecurityNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeSocialSecurityNumber.InputMask = "999-99-9999"
        Me.umeSocialSecurityNumber.Location = New System.Drawing.Point(440, 48)
        Me.umeSocialSecurityNumber.Name = "umeSocialSecurityNumber"
        Me.umeSocialSecurityNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSocialSecurityNumber.Size = New System.Drawing.Size(86, 20)
        Me.umeSocialSecurityNumber.TabIndex = 7
        Me.umeSocialSecurityNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeSocialSecurityNumber.Tag = "SocialSecurityNumber"
        Me.umeSocialSecurityNumber.Text = "--"
        '
        'umeTelephone
        '
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(224, 48)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.PadChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.umeTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone.TabIndex = 6
        Me.umeTelephone.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone.Tag = "Telephone"
        Me.umeTelephone.Text = "--"
        '
        'grpMailingAddress
        '
        Me.grpMailingAddress.Controls.Add(Me.txtMailingAddress)
        Me.grpMailingAddress.Controls.Add(Me.lblMailingAddress)
        Me.grpMailingAddress.Controls.Add(Me.lblMailingZIP)
        Me.grpMailingAddress.Controls.Add(Me.cboMailingState)
        Me.grpMailingAddress.Controls.Add(Me.lblMailingState)
        Me.grpMailingAddress.Controls.Add(Me.txtMailingCity)
        Me.grpMailingAddress.Controls.Add(Me.lblMailingCity)
        Me.grpMailingAddress.Controls.Add(Me.umeZip)
        Me.grpMailingAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMailingAddress.Location = New System.Drawing.Point(8, 96)
        Me.grpMailingAddress.Name = "grpMailingAddress"
        Me.grpMailingAddress.Size = New System.Drawing.Size(476, 80)
        Me.grpMailingAddress.TabIndex = 8
        Me.grpMailingAddress.TabStop = False
        Me.grpMailingAddress.Text = "Mailing Address"
        '
        'txtMailingAddress
        '
        Me.txtMailingAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress.Location = New System.Drawing.Point(64, 20)
        Me.txtMailingAddress.MaxLength = 50
        Me.txtMailingAddress.Name = "txtMailingAddress"
        Me.txtMailingAddress.Size = New System.Drawing.Size(400, 20)
        Me.txtMailingAddress.TabIndex = 9
        Me.txtMailingAddress.Tag = "Address"
        Me.txtMailingAddress.Text = ""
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
        'lblMailingZIP
        '
        Me.lblMailingZIP.Location = New System.Drawing.Point(368, 48)
        Me.lblMailingZIP.Name = "lblMailingZIP"
        Me.lblMailingZIP.Size = New System.Drawing.Size(24, 23)
        Me.lblMailingZIP.TabIndex = 6
        Me.lblMailingZIP.Text = "ZIP"
        Me.lblMailingZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMailingState
        '
        Me.cboMailingState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMailingState.Location = New System.Drawing.Point(320, 48)
        Me.cboMailingState.Name = "cboMailingState"
        Me.cboMailingState.Size = New System.Drawing.Size(44, 21)
        Me.cboMailingState.TabIndex = 11
        Me.cboMailingState.Tag = "State"
        '
        'lblMailingState
        '
        Me.lblMailingState.Location = New System.Drawing.Point(284, 48)
        Me.lblMailingState.Name = "lblMailingState"
        Me.lblMailingState.Size = New System.Drawing.Size(32, 23)
        Me.lblMailingState.TabIndex = 4
        Me.lblMailingState.Text = "State"
        Me.lblMailingState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingCity
        '
        Me.txtMailingCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingCity.Location = New System.Drawing.Point(64, 48)
        Me.txtMailingCity.MaxLength = 30
        Me.txtMailingCity.Name = "txtMailingCity"
        Me.txtMailingCity.Size = New System.Drawing.Size(216, 20)
        Me.txtMailingCity.TabIndex = 10
        Me.txtMailingCity.Tag = "City"
        Me.txtMailingCity.Text = ""
        '
        'lblMailingCity
        '
        Me.lblMailingCity.Location = New System.Drawing.Point(12, 48)
        Me.lblMailingCity.Name = "lblMailingCity"
        Me.lblMailingCity.Size = New System.Drawing.Size(48, 23)
        Me.lblMailingCity.TabIndex = 2
        Me.lblMailingCity.Text = "City"
        Me.lblMailingCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeZip.InputMask = "99999-9999"
        Me.umeZip.Location = New System.Drawing.Point(397, 49)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PadChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(72, 20)
        Me.umeZip.TabIndex = 12
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeZip.Tag = "Zip"
        Me.umeZip.Text = "-"
        '
        'ctlSoleOwnershipOwner
        '
        Me.Controls.Add(Me.grpMailingAddress)
        Me.Controls.Add(Me.grpOwnerInformation)
        Me.Name = "ctlSoleOwnershipOwner"
        Me.Size = New System.Drawing.Size(700, 449)
        Me.grpOwnerInformation.ResumeLayout(False)
        Me.grpMailingAddress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
