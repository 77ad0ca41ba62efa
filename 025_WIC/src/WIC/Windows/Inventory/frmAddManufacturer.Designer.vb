Namespace WIC.Windows.Inventory

    Partial Public Class frmAddManufacturer
        Inherits DRALENIA.BPDS.Windows.Forms.Form

        Private components As System.ComponentModel.IContainer

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Friend WithEvents lblName As System.Windows.Forms.Label
        Friend WithEvents lblAddress1 As System.Windows.Forms.Label
        Friend WithEvents lblAddress2 As System.Windows.Forms.Label
        Friend WithEvents lblCity As System.Windows.Forms.Label
        Friend WithEvents lblState As System.Windows.Forms.Label
        Friend WithEvents lblZip As System.Windows.Forms.Label
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnCancel As System.Windows.Forms.Button
        Friend WithEvents txtName As System.Windows.Forms.TextBox
        Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
        Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
        Friend WithEvents txtCity As System.Windows.Forms.TextBox
        Friend WithEvents umeZIP As WIC.Windows.Common.UltraMaskedEditControl
        Friend WithEvents cboState As System.Windows.Forms.ComboBox
        Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.lblName = New System.Windows.Forms.Label
            Me.lblAddress1 = New System.Windows.Forms.Label
            Me.lblAddress2 = New System.Windows.Forms.Label
            Me.lblCity = New System.Windows.Forms.Label
            Me.lblState = New System.Windows.Forms.Label
            Me.lblZip = New System.Windows.Forms.Label
            Me.btnOK = New System.Windows.Forms.Button
            Me.btnCancel = New System.Windows.Forms.Button
            Me.txtName = New System.Windows.Forms.TextBox
            Me.txtAddress1 = New System.Windows.Forms.TextBox
            Me.txtAddress2 = New System.Windows.Forms.TextBox
            Me.txtCity = New System.Windows.Forms.TextBox
            Me.cboState = New System.Windows.Forms.ComboBox
            Me.umeZIP = New WIC.Windows.Common.UltraMaskedEditControl
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
            Me.SuspendLayout()
            '
            'lblName
            '
            Me.lblName.Location = New System.Drawing.Point(8, 16)
            Me.lblName.Name = "lblName"
            Me.lblName.Size = New System.Drawing.Size(112, 23)
            Me.lblName.TabIndex = 7
            Me.lblName.Tag = ""
            Me.lblName.Text = "Manufacturer Name"
            Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblAddress1
            '
            Me.lblAddress1.Location = New System.Drawing.Point(48, 48)
            Me.lblAddress1.Name = "lblAddress1"
            Me.lblAddress1.Size = New System.Drawing.Size(72, 23)
            Me.lblAddress1.TabIndex = 8
            Me.lblAddress1.Tag = ""
            Me.lblAddress1.Text = "Address1"
            Me.lblAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblAddress2
            '
            Me.lblAddress2.Location = New System.Drawing.Point(48, 80)
            Me.lblAddress2.Name = "lblAddress2"
            Me.lblAddress2.Size = New System.Drawing.Size(72, 23)
            Me.lblAddress2.TabIndex = 9
            Me.lblAddress2.Tag = ""
            Me.lblAddress2.Text = "Address2"
            Me.lblAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblCity
            '
            Me.lblCity.Location = New System.Drawing.Point(64, 112)
            Me.lblCity.Name = "lblCity"
            Me.lblCity.Size = New System.Drawing.Size(56, 23)
            Me.lblCity.TabIndex = 10
            Me.lblCity.Tag = ""
            Me.lblCity.Text = "City"
            Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblState
            '
            Me.lblState.Location = New System.Drawing.Point(64, 144)
            Me.lblState.Name = "lblState"
            Me.lblState.Size = New System.Drawing.Size(56, 23)
            Me.lblState.TabIndex = 11
            Me.lblState.Tag = ""
            Me.lblState.Text = "State"
            Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblZip
            '
            Me.lblZip.Location = New System.Drawing.Point(208, 144)
            Me.lblZip.Name = "lblZip"
            Me.lblZip.Size = New System.Drawing.Size(40, 23)
            Me.lblZip.TabIndex = 12
            Me.lblZip.Tag = ""
            Me.lblZip.Text = "Zip"
            Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'btnOK
            '
            Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnOK.Location = New System.Drawing.Point(224, 184)
            Me.btnOK.Name = "btnOK"
            Me.btnOK.TabIndex = 6
            Me.btnOK.Text = "OK"
            '
            'btnCancel
            '
            Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnCancel.Location = New System.Drawing.Point(312, 184)
            Me.btnCancel.Name = "btnCancel"
            Me.btnCancel.TabIndex = 7
            Me.btnCancel.Text = "Cancel"
            '
            'txtName
            '
            Me.txtName.Location = New System.Drawing.Point(136, 16)
            Me.txtName.MaxLength = 30
            Me.txtName.Name = "txtName"
            Me.txtName.Size = New System.Drawing.Size(224, 20)
            Me.txtName.TabIndex = 1
            Me.txtName.Tag = "Name"
            Me.txtName.Text = ""
            '
            'txtAddress1
            '
            Me.txtAddress1.Location = New System.Drawing.Point(136, 48)
            Me.txtAddress1.MaxLength = 50
            Me.txtAddress1.Name = "txtAddress1"
            Me.txtAddress1.Size = New System.Drawing.Size(248, 20)
            Me.txtAddress1.TabIndex = 2
            Me.txtAddress1.Tag = "Address1"
            Me.txtAddress1.Text = ""
            '
            'txtAddress2
            '
            Me.txtAddress2.Location = New System.Drawing.Point(136, 80)
            Me.txtAddress2.MaxLength = 50
            Me.txtAddress2.Name = "txtAddress2"
            Me.txtAddress2.Size = New System.Drawing.Size(248, 20)
            Me.txtAddress2.TabIndex = 3
            Me.txtAddress2.Tag = "Address2"
            Me.txtAddress2.Text = ""
            '
            'txtCity
            '
            Me.txtCity.Location = New System.Drawing.Point(136, 112)
            Me.txtCity.MaxLength = 30
            Me.txtCity.Name = "txtCity"
            Me.txtCity.Size = New System.Drawing.Size(200, 20)
            Me.txtCity.TabIndex = 4
            Me.txtCity.Tag = "City"
            Me.txtCity.Text = ""
            '
            'cboState
            '
            Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboState.Location = New System.Drawing.Point(136, 144)
            Me.cboState.Name = "cboState"
            Me.cboState.Size = New System.Drawing.Size(72, 21)
            Me.cboState.TabIndex = 5
            Me.cboState.Tag = "State"
            '
            'umeZIP
            '
            Me.umeZIP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
            Me.umeZIP.InputMask = "#####-9999"
            Me.umeZIP.Location = New System.Drawing.Point(264, 144)
            Me.umeZIP.Name = "umeZIP"
            Me.umeZIP.Size = New System.Drawing.Size(72, 20)
            Me.umeZIP.TabIndex = 6
            Me.umeZIP.Tag = "ZIP"
            '
            'frmAddManufacturer
            '
            Me.AcceptButton = Me.btnOK
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.btnCancel
            Me.ClientSize = New System.Drawing.Size(424, 222)
            Me.Controls.Add(Me.umeZIP)
            Me.Controls.Add(Me.cboState)
            Me.Controls.Add(Me.txtCity)
            Me.Controls.Add(Me.txtAddress2)
            Me.Controls.Add(Me.txtAddress1)
            Me.Controls.Add(Me.txtName)
            Me.Controls.Add(Me.btnCancel)
            Me.Controls.Add(Me.btnOK)
            Me.Controls.Add(Me.lblZip)
            Me.Controls.Add(Me.lblState)
            Me.Controls.Add(Me.lblCity)
            Me.Controls.Add(Me.lblAddress2)
            Me.Controls.Add(Me.lblAddress1)
            Me.Controls.Add(Me.lblName)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
            Me.HelpProvider1.SetHelpKeyword(Me, "SO\Manufacturer_SCREEN.htm")
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmAddManufacturer"
            Me.HelpProvider1.SetShowHelp(Me, True)
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "frmAddManufacturer"
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
