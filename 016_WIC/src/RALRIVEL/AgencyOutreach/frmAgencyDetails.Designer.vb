Namespace WIC.AgencyOutreach
	Partial Class frmAgencyDetails

		'Form overrides dispose to clean up the component list.
		Protected Overrides Sub Dispose(ByVal disposing As Boolean)
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
			MyBase.Dispose(disposing)
		End Sub

		'Required by the Windows Form Designer
		Private components As System.ComponentModel.IContainer

		' Buttons
		Friend WithEvents btnOK As System.Windows.Forms.Button
		Friend WithEvents btnCancel As System.Windows.Forms.Button

		' Labels
		Friend WithEvents lblOrgName As System.Windows.Forms.Label
		Friend WithEvents lblAddress As System.Windows.Forms.Label
		Friend WithEvents lblContactName As System.Windows.Forms.Label
		Friend WithEvents lblCity As System.Windows.Forms.Label
		Friend WithEvents lblCounty As System.Windows.Forms.Label
		Friend WithEvents lblZip As System.Windows.Forms.Label
		Friend WithEvents lblTelephone As System.Windows.Forms.Label
		Friend WithEvents lblState As System.Windows.Forms.Label

		' Textboxes
		Friend WithEvents txtAddress As System.Windows.Forms.TextBox
		Friend WithEvents txtContactName As System.Windows.Forms.TextBox
		Friend WithEvents txtCity As System.Windows.Forms.TextBox
		Friend WithEvents txtState As System.Windows.Forms.TextBox

		' Comboboxes
		Friend WithEvents cboCounty As System.Windows.Forms.ComboBox

		' Unbound controls
		Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
		Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
		Friend WithEvents txtOrganizationName As System.Windows.Forms.TextBox

		'This call is required by the Windows Form Designer.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAgencyDetails))
			Me.lblOrgName = New System.Windows.Forms.Label
			Me.btnOK = New System.Windows.Forms.Button
			Me.btnCancel = New System.Windows.Forms.Button
			Me.txtOrganizationName = New System.Windows.Forms.TextBox
			Me.txtAddress = New System.Windows.Forms.TextBox
			Me.lblAddress = New System.Windows.Forms.Label
			Me.txtContactName = New System.Windows.Forms.TextBox
			Me.lblContactName = New System.Windows.Forms.Label
			Me.txtCity = New System.Windows.Forms.TextBox
			Me.lblCity = New System.Windows.Forms.Label
			Me.lblCounty = New System.Windows.Forms.Label
			Me.lblZip = New System.Windows.Forms.Label
			Me.lblTelephone = New System.Windows.Forms.Label
			Me.txtState = New System.Windows.Forms.TextBox
			Me.lblState = New System.Windows.Forms.Label
			Me.cboCounty = New System.Windows.Forms.ComboBox
			Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
			Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl
			Me.SuspendLayout()
			'
			'lblOrgName
			'
			Me.lblOrgName.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblOrgName.Location = New System.Drawing.Point(5, 12)
			Me.lblOrgName.Name = "lblOrgName"
			Me.lblOrgName.Size = New System.Drawing.Size(104, 21)
			Me.lblOrgName.TabIndex = 0
			Me.lblOrgName.Text = "Organization Name"
			Me.lblOrgName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'btnOK
			'
			Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.btnOK.Location = New System.Drawing.Point(320, 220)
			Me.btnOK.Name = "btnOK"
			Me.btnOK.Size = New System.Drawing.Size(80, 23)
			Me.btnOK.TabIndex = 9
			Me.btnOK.Text = "OK"
			'
			'btnCancel
			'
			Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
			Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.btnCancel.Location = New System.Drawing.Point(400, 220)
			Me.btnCancel.Name = "btnCancel"
			Me.btnCancel.TabIndex = 10
			Me.btnCancel.Text = "Cancel"
			'
			'txtOrganizationName
			'
			Me.txtOrganizationName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
			Me.txtOrganizationName.Location = New System.Drawing.Point(115, 12)
			Me.txtOrganizationName.MaxLength = 30
			Me.txtOrganizationName.Name = "txtOrganizationName"
			Me.txtOrganizationName.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
			Me.txtOrganizationName.Size = New System.Drawing.Size(216, 20)
			Me.txtOrganizationName.TabIndex = 1
			Me.txtOrganizationName.Tag = "OrganizationName"
			Me.txtOrganizationName.Text = ""
			'
			'txtAddress
			'
			Me.txtAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
			Me.txtAddress.Location = New System.Drawing.Point(115, 60)
			Me.txtAddress.MaxLength = 50
			Me.txtAddress.Name = "txtAddress"
			Me.txtAddress.Size = New System.Drawing.Size(360, 20)
			Me.txtAddress.TabIndex = 3
			Me.txtAddress.Tag = "Address"
			Me.txtAddress.Text = ""
			'
			'lblAddress
			'
			Me.lblAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblAddress.Location = New System.Drawing.Point(21, 60)
			Me.lblAddress.Name = "lblAddress"
			Me.lblAddress.Size = New System.Drawing.Size(88, 21)
			Me.lblAddress.TabIndex = 0
			Me.lblAddress.Text = "Address"
			Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'txtContactName
			'
			Me.txtContactName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
			Me.txtContactName.Location = New System.Drawing.Point(115, 36)
			Me.txtContactName.MaxLength = 50
			Me.txtContactName.Name = "txtContactName"
			Me.txtContactName.Size = New System.Drawing.Size(360, 20)
			Me.txtContactName.TabIndex = 2
			Me.txtContactName.Text = ""
			'
			'lblContactName
			'
			Me.lblContactName.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblContactName.Location = New System.Drawing.Point(21, 36)
			Me.lblContactName.Name = "lblContactName"
			Me.lblContactName.Size = New System.Drawing.Size(88, 21)
			Me.lblContactName.TabIndex = 0
			Me.lblContactName.Text = "Contact Name"
			Me.lblContactName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'txtCity
			'
			Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
			Me.txtCity.Location = New System.Drawing.Point(115, 84)
			Me.txtCity.MaxLength = 30
			Me.txtCity.Name = "txtCity"
			Me.txtCity.Size = New System.Drawing.Size(216, 20)
			Me.txtCity.TabIndex = 4
			Me.txtCity.Tag = "City"
			Me.txtCity.Text = ""
			'
			'lblCity
			'
			Me.lblCity.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblCity.Location = New System.Drawing.Point(21, 84)
			Me.lblCity.Name = "lblCity"
			Me.lblCity.Size = New System.Drawing.Size(88, 21)
			Me.lblCity.TabIndex = 0
			Me.lblCity.Text = "City"
			Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'lblCounty
			'
			Me.lblCounty.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblCounty.Location = New System.Drawing.Point(21, 180)
			Me.lblCounty.Name = "lblCounty"
			Me.lblCounty.Size = New System.Drawing.Size(88, 21)
			Me.lblCounty.TabIndex = 0
			Me.lblCounty.Text = "County"
			Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'lblZip
			'
			Me.lblZip.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblZip.Location = New System.Drawing.Point(21, 132)
			Me.lblZip.Name = "lblZip"
			Me.lblZip.Size = New System.Drawing.Size(88, 21)
			Me.lblZip.TabIndex = 0
			Me.lblZip.Text = "ZIP"
			Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'lblTelephone
			'
			Me.lblTelephone.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblTelephone.Location = New System.Drawing.Point(21, 156)
			Me.lblTelephone.Name = "lblTelephone"
			Me.lblTelephone.Size = New System.Drawing.Size(88, 21)
			Me.lblTelephone.TabIndex = 0
			Me.lblTelephone.Text = "Telephone"
			Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'txtState
			'
			Me.txtState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
			Me.txtState.Location = New System.Drawing.Point(115, 108)
			Me.txtState.MaxLength = 2
			Me.txtState.Name = "txtState"
			Me.txtState.Size = New System.Drawing.Size(40, 20)
			Me.txtState.TabIndex = 5
			Me.txtState.Tag = "State"
			Me.txtState.Text = ""
			'
			'lblState
			'
			Me.lblState.FlatStyle = System.Windows.Forms.FlatStyle.System
			Me.lblState.Location = New System.Drawing.Point(21, 108)
			Me.lblState.Name = "lblState"
			Me.lblState.Size = New System.Drawing.Size(88, 21)
			Me.lblState.TabIndex = 0
			Me.lblState.Text = "State"
			Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
			'
			'cboCounty
			'
			Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me.cboCounty.Location = New System.Drawing.Point(115, 180)
			Me.cboCounty.Name = "cboCounty"
			Me.cboCounty.Size = New System.Drawing.Size(200, 21)
			Me.cboCounty.TabIndex = 8
			'
			'umeZip
			'
			Me.umeZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.FixedText
			Me.umeZip.InputMask = "#####-9999"
			Me.umeZip.Location = New System.Drawing.Point(116, 132)
			Me.umeZip.Name = "umeZip"
			Me.umeZip.PromptChar = System.Char.Parse(" ")
			Me.umeZip.Size = New System.Drawing.Size(72, 20)
			Me.umeZip.TabIndex = 6
			Me.umeZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
			Me.umeZip.Tag = "Zip"
			'
			'umeTelephone
			'
			Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.FixedText
			Me.umeTelephone.InputMask = "(###)###-####"
			Me.umeTelephone.Location = New System.Drawing.Point(116, 156)
			Me.umeTelephone.Name = "umeTelephone"
			Me.umeTelephone.PromptChar = System.Char.Parse(" ")
			Me.umeTelephone.Size = New System.Drawing.Size(86, 20)
			Me.umeTelephone.TabIndex = 7
			Me.umeTelephone.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
			Me.umeTelephone.Tag = "Telephone"
			'
			'frmAgencyDetails
			'
			Me.AcceptButton = Me.btnOK
			Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
			Me.CancelButton = Me.btnCancel
			Me.ClientSize = New System.Drawing.Size(482, 251)
			Me.Controls.Add(Me.umeTelephone)
			Me.Controls.Add(Me.umeZip)
			Me.Controls.Add(Me.cboCounty)
			Me.Controls.Add(Me.lblCounty)
			Me.Controls.Add(Me.txtState)
			Me.Controls.Add(Me.txtCity)
			Me.Controls.Add(Me.txtContactName)
			Me.Controls.Add(Me.txtAddress)
			Me.Controls.Add(Me.txtOrganizationName)
			Me.Controls.Add(Me.lblZip)
			Me.Controls.Add(Me.lblTelephone)
			Me.Controls.Add(Me.lblState)
			Me.Controls.Add(Me.lblCity)
			Me.Controls.Add(Me.lblContactName)
			Me.Controls.Add(Me.lblAddress)
			Me.Controls.Add(Me.btnCancel)
			Me.Controls.Add(Me.btnOK)
			Me.Controls.Add(Me.lblOrgName)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
			Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
			Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
			Me.MaximizeBox = False
			Me.MinimizeBox = False
			Me.Name = "frmAgencyDetails"
			Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
			Me.Text = "Add Outreach Agency Information"
			Me.ResumeLayout(False)

		End Sub

	End Class
End Namespace
