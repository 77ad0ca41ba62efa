Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupplier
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblSupplierName As System.Windows.Forms.Label
    Friend WithEvents txtSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblSupplierName = New System.Windows.Forms.Label()
        Me.txtSupplierName = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'lblSupplierName
        '
        Me.lblSupplierName.Location = New System.Drawing.Point(17, 16)
        Me.lblSupplierName.Name = "lblSupplierName"
        Me.lblSupplierName.Size = New System.Drawing.Size(79, 16)
        Me.lblSupplierName.TabIndex = 0
        Me.lblSupplierName.Text = "Supplier Name"
        '
        'txtSupplierName
        '
        Me.txtSupplierName.Location = New System.Drawing.Point(96, 16)
        Me.txtSupplierName.MaxLength = 30
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.Size = New System.Drawing.Size(288, 20)
        Me.txtSupplierName.TabIndex = 1
        Me.txtSupplierName.Tag = "SupplierName"
        Me.txtSupplierName.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(96, 47)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(288, 20)
        Me.txtAddress1.TabIndex = 3
        Me.txtAddress1.Tag = "Address1"
        Me.txtAddress1.Text = ""
        '
        'lblAddress1
        '
        Me.lblAddress1.Location = New System.Drawing.Point(40, 47)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(56, 16)
        Me.lblAddress1.TabIndex = 2
        Me.lblAddress1.Text = "Address1"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(96, 79)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(288, 20)
        Me.txtAddress2.TabIndex = 5
        Me.txtAddress2.Tag = "Address2"
        Me.txtAddress2.Text = ""
        '
        'lblAddress2
        '
        Me.lblAddress2.Location = New System.Drawing.Point(40, 79)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(55, 16)
        Me.lblAddress2.TabIndex = 4
        Me.lblAddress2.Text = "Address2"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(96, 106)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(176, 20)
        Me.txtCity.TabIndex = 7
        Me.txtCity.Tag = "City"
        Me.txtCity.Text = ""
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(64, 106)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 16)
        Me.lblCity.TabIndex = 6
        Me.lblCity.Text = "City"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Location = New System.Drawing.Point(96, 136)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(68, 21)
        Me.cboState.TabIndex = 9
        Me.cboState.Tag = "State"
        '
        'umeZip
        '
        Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeZip.InputMask = "#####-9999"
        Me.umeZip.Location = New System.Drawing.Point(208, 136)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(68, 20)
        Me.umeZip.TabIndex = 11
        Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeZip.Tag = "MailZip"
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(176, 133)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(24, 23)
        Me.lblZip.TabIndex = 10
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(96, 167)
        Me.txtContact.MaxLength = 30
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(288, 20)
        Me.txtContact.TabIndex = 13
        Me.txtContact.Tag = "Contact"
        Me.txtContact.Text = ""
        '
        'umeTelephone
        '
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(96, 195)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone.TabIndex = 15
        Me.umeTelephone.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone.Tag = "Telephone"
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(17, 195)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(68, 23)
        Me.lblTelephone.TabIndex = 14
        Me.lblTelephone.Text = "Telephone"
        Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(56, 139)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(31, 16)
        Me.lblState.TabIndex = 8
        Me.lblState.Text = "State"
        '
        'lblContact
        '
        Me.lblContact.Location = New System.Drawing.Point(48, 171)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(47, 16)
        Me.lblContact.TabIndex = 12
        Me.lblContact.Text = "Contact"
        '
        'frmSupplier
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(418, 256)
        Me.Controls.Add(Me.umeTelephone)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtSupplierName)
        Me.Controls.Add(Me.umeZip)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.lblSupplierName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblContact)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Supplier_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSupplier"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
