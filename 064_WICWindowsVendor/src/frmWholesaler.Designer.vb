<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWholesaler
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpContactName As System.Windows.Forms.GroupBox
    Friend WithEvents lblContactLastName As System.Windows.Forms.Label
    Friend WithEvents lblContactFirstName As System.Windows.Forms.Label
    Friend WithEvents lblContactSalutation As System.Windows.Forms.Label
    Friend WithEvents lblContactTitle As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents umeZip As WIC.Windows.Common.ZipControl
    Friend WithEvents umeTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtContactTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtContactSalutation As System.Windows.Forms.TextBox
    Friend WithEvents txtContactFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtContactLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseNumber As System.Windows.Forms.Label
    Friend WithEvents lbWholesalerTypes As System.Windows.Forms.ListBox
    Friend WithEvents LblWholesalerType As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpContactName = New System.Windows.Forms.GroupBox()
        Me.txtContactLastName = New System.Windows.Forms.TextBox()
        Me.txtContactFirstName = New System.Windows.Forms.TextBox()
        Me.txtContactSalutation = New System.Windows.Forms.TextBox()
        Me.txtContactTitle = New System.Windows.Forms.TextBox()
        Me.lblContactLastName = New System.Windows.Forms.Label()
        Me.lblContactFirstName = New System.Windows.Forms.Label()
        Me.lblContactSalutation = New System.Windows.Forms.Label()
        Me.lblContactTitle = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblZIP = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblTelephoneNumber = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.umeZip = New WIC.Windows.Common.ZipControl()
        Me.umeTelephoneNumber = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.txtLicenseNumber = New System.Windows.Forms.TextBox()
        Me.lblLicenseNumber = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lbWholesalerTypes = New System.Windows.Forms.ListBox()
        Me.LblWholesalerType = New System.Windows.Forms.Label()
        Me.grpContactName.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(616, 216)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(536, 216)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'grpContactName
        '
        Me.grpContactName.Controls.Add(Me.txtContactLastName)
        Me.grpContactName.Controls.Add(Me.txtContactFirstName)
        Me.grpContactName.Controls.Add(Me.txtContactSalutation)
        Me.grpContactName.Controls.Add(Me.txtContactTitle)
        Me.grpContactName.Controls.Add(Me.lblContactLastName)
        Me.grpContactName.Controls.Add(Me.lblContactFirstName)
        Me.grpContactName.Controls.Add(Me.lblContactSalutation)
        Me.grpContactName.Controls.Add(Me.lblContactTitle)
        Me.grpContactName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpContactName.Location = New System.Drawing.Point(8, 152)
        Me.grpContactName.Name = "grpContactName"
        Me.grpContactName.Size = New System.Drawing.Size(684, 52)
        Me.grpContactName.TabIndex = 13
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
        Me.txtContactLastName.Size = New System.Drawing.Size(180, 20)
        Me.txtContactLastName.TabIndex = 13
        Me.txtContactLastName.Tag = "LastName"
        '
        'txtContactFirstName
        '
        Me.txtContactFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactFirstName.Location = New System.Drawing.Point(296, 20)
        Me.txtContactFirstName.MaxLength = 20
        Me.txtContactFirstName.Name = "txtContactFirstName"
        Me.txtContactFirstName.Size = New System.Drawing.Size(132, 20)
        Me.txtContactFirstName.TabIndex = 12
        Me.txtContactFirstName.Tag = "FirstName"
        '
        'txtContactSalutation
        '
        Me.txtContactSalutation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactSalutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactSalutation.Location = New System.Drawing.Point(196, 20)
        Me.txtContactSalutation.MaxLength = 5
        Me.txtContactSalutation.Name = "txtContactSalutation"
        Me.txtContactSalutation.Size = New System.Drawing.Size(32, 20)
        Me.txtContactSalutation.TabIndex = 11
        Me.txtContactSalutation.Tag = "Salutation"
        '
        'txtContactTitle
        '
        Me.txtContactTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactTitle.Location = New System.Drawing.Point(44, 20)
        Me.txtContactTitle.MaxLength = 20
        Me.txtContactTitle.Name = "txtContactTitle"
        Me.txtContactTitle.Size = New System.Drawing.Size(88, 20)
        Me.txtContactTitle.TabIndex = 10
        Me.txtContactTitle.Tag = "Title"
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
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(104, 23)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(296, 96)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 23)
        Me.lblState.TabIndex = 0
        Me.lblState.Text = "State"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(8, 96)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(104, 23)
        Me.lblCity.TabIndex = 0
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZIP
        '
        Me.lblZIP.Location = New System.Drawing.Point(380, 96)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(24, 23)
        Me.lblZIP.TabIndex = 0
        Me.lblZIP.Text = "ZIP"
        Me.lblZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(8, 40)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(104, 23)
        Me.lblAddress.TabIndex = 0
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(8, 124)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(104, 23)
        Me.lblTelephoneNumber.TabIndex = 0
        Me.lblTelephoneNumber.Text = "Telephone"
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Location = New System.Drawing.Point(116, 12)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(360, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Tag = "Name"
        '
        'txtAddress1
        '
        Me.txtAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress1.Location = New System.Drawing.Point(116, 40)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(360, 20)
        Me.txtAddress1.TabIndex = 2
        Me.txtAddress1.Tag = "Address1"
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress2.Location = New System.Drawing.Point(116, 68)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(360, 20)
        Me.txtAddress2.TabIndex = 3
        Me.txtAddress2.Tag = "Address2"
        '
        'txtCity
        '
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Location = New System.Drawing.Point(116, 96)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(176, 20)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Tag = "City"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.Location = New System.Drawing.Point(332, 96)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(44, 21)
        Me.cboState.TabIndex = 5
        Me.cboState.Tag = "State"
        '
        'umeZip
        '
        Me.umeZip.Location = New System.Drawing.Point(408, 96)
        Me.umeZip.Mask = "99999-9999"
        Me.umeZip.Name = "umeZip"
        Me.umeZip.Size = New System.Drawing.Size(68, 20)
        Me.umeZip.TabIndex = 6
        Me.umeZip.Tag = "Zip"
        Me.umeZip.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'umeTelephoneNumber
        '
        Me.umeTelephoneNumber.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeTelephoneNumber.InputMask = "999-999-9999"
        Me.umeTelephoneNumber.Location = New System.Drawing.Point(116, 124)
        Me.umeTelephoneNumber.Name = "umeTelephoneNumber"
        Me.umeTelephoneNumber.Size = New System.Drawing.Size(84, 20)
        Me.umeTelephoneNumber.TabIndex = 7
        Me.umeTelephoneNumber.Tag = "TelephoneNumber"
        Me.umeTelephoneNumber.Text = "--"
        '
        'txtLicenseNumber
        '
        Me.txtLicenseNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseNumber.Location = New System.Drawing.Point(296, 124)
        Me.txtLicenseNumber.MaxLength = 16
        Me.txtLicenseNumber.Name = "txtLicenseNumber"
        Me.txtLicenseNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtLicenseNumber.TabIndex = 8
        Me.txtLicenseNumber.Tag = "LicenseNumber"
        Me.txtLicenseNumber.Visible = False
        '
        'lblLicenseNumber
        '
        Me.lblLicenseNumber.Location = New System.Drawing.Point(204, 124)
        Me.lblLicenseNumber.Name = "lblLicenseNumber"
        Me.lblLicenseNumber.Size = New System.Drawing.Size(88, 23)
        Me.lblLicenseNumber.TabIndex = 17
        Me.lblLicenseNumber.Tag = "LicenseNumber"
        Me.lblLicenseNumber.Text = "License Number"
        Me.lblLicenseNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLicenseNumber.Visible = False
        '
        'lbWholesalerTypes
        '
        Me.lbWholesalerTypes.FormattingEnabled = True
        Me.lbWholesalerTypes.Items.AddRange(New Object() {"Grocery", "Pharmacy", "Formula", "Milk"})
        Me.lbWholesalerTypes.Location = New System.Drawing.Point(583, 12)
        Me.lbWholesalerTypes.Name = "lbWholesalerTypes"
        Me.lbWholesalerTypes.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbWholesalerTypes.Size = New System.Drawing.Size(93, 69)
        Me.lbWholesalerTypes.TabIndex = 9
        Me.lbWholesalerTypes.Tag = "Type"
        '
        'LblWholesalerType
        '
        Me.LblWholesalerType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWholesalerType.Location = New System.Drawing.Point(482, 12)
        Me.LblWholesalerType.Name = "LblWholesalerType"
        Me.LblWholesalerType.Size = New System.Drawing.Size(95, 23)
        Me.LblWholesalerType.TabIndex = 18
        Me.LblWholesalerType.Text = "Wholesaler Type"
        Me.LblWholesalerType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmWholesaler
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(700, 246)
        Me.Controls.Add(Me.LblWholesalerType)
        Me.Controls.Add(Me.lbWholesalerTypes)
        Me.Controls.Add(Me.lblLicenseNumber)
        Me.Controls.Add(Me.txtLicenseNumber)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.umeTelephoneNumber)
        Me.Controls.Add(Me.umeZip)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblTelephoneNumber)
        Me.Controls.Add(Me.grpContactName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWholesaler"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wholesaler"
        Me.grpContactName.ResumeLayout(False)
        Me.grpContactName.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
