Partial Class frmUpdateAgeCategory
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

	Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
	Friend WithEvents lblAgeCategory As System.Windows.Forms.Label
	Friend WithEvents umeAgeCategoryId As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Friend WithEvents grpMinimumAge As System.Windows.Forms.GroupBox
	Friend WithEvents lblMinYears As System.Windows.Forms.Label
	Friend WithEvents lblMinMonths As System.Windows.Forms.Label
	Friend WithEvents umeMinYears As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents umeMinMonths As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents grpMaximumAge As System.Windows.Forms.GroupBox
	Friend WithEvents umeMaxMonths As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents umeMaxYears As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents lblMaxMonths As System.Windows.Forms.Label
	Friend WithEvents lblMaxYears As System.Windows.Forms.Label
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents lblWicCategory As System.Windows.Forms.Label

	'This call is required by the Windows Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cboWICStatus = New System.Windows.Forms.ComboBox()
		Me.lblWicCategory = New System.Windows.Forms.Label()
		Me.lblAgeCategory = New System.Windows.Forms.Label()
		Me.umeAgeCategoryId = New WIC.Windows.Common.UltraMaskedEditControl()
		Me.lblDescription = New System.Windows.Forms.Label()
		Me.txtDescription = New System.Windows.Forms.TextBox()
		Me.grpMinimumAge = New System.Windows.Forms.GroupBox()
		Me.umeMinMonths = New WIC.Windows.Common.UltraMaskedEditControl()
		Me.umeMinYears = New WIC.Windows.Common.UltraMaskedEditControl()
		Me.lblMinMonths = New System.Windows.Forms.Label()
		Me.lblMinYears = New System.Windows.Forms.Label()
		Me.grpMaximumAge = New System.Windows.Forms.GroupBox()
		Me.umeMaxMonths = New WIC.Windows.Common.UltraMaskedEditControl()
		Me.umeMaxYears = New WIC.Windows.Common.UltraMaskedEditControl()
		Me.lblMaxMonths = New System.Windows.Forms.Label()
		Me.lblMaxYears = New System.Windows.Forms.Label()
		Me.btnOK = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.grpMinimumAge.SuspendLayout()
		Me.grpMaximumAge.SuspendLayout()
		Me.SuspendLayout()
		'
		'cboWICStatus
		'
		Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboWICStatus.Location = New System.Drawing.Point(120, 24)
		Me.cboWICStatus.Name = "cboWICStatus"
		Me.cboWICStatus.Size = New System.Drawing.Size(232, 21)
		Me.cboWICStatus.TabIndex = 0
		Me.cboWICStatus.Tag = "WicStatus"
		'
		'lblWicCategory
		'
		Me.lblWicCategory.Location = New System.Drawing.Point(16, 24)
		Me.lblWicCategory.Name = "lblWicCategory"
		Me.lblWicCategory.Size = New System.Drawing.Size(100, 20)
		Me.lblWicCategory.TabIndex = 15
		Me.lblWicCategory.Text = "WIC Category"
		Me.lblWicCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAgeCategory
		'
		Me.lblAgeCategory.Location = New System.Drawing.Point(16, 56)
		Me.lblAgeCategory.Name = "lblAgeCategory"
		Me.lblAgeCategory.Size = New System.Drawing.Size(100, 20)
		Me.lblAgeCategory.TabIndex = 16
		Me.lblAgeCategory.Text = "Age Category"
		Me.lblAgeCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'umeAgeCategoryId
		'
		Me.umeAgeCategoryId.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
		Me.umeAgeCategoryId.InputMask = "99"
		Me.umeAgeCategoryId.Location = New System.Drawing.Point(120, 56)
		Me.umeAgeCategoryId.Name = "umeAgeCategoryId"
		Me.umeAgeCategoryId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeAgeCategoryId.Size = New System.Drawing.Size(36, 20)
		Me.umeAgeCategoryId.TabIndex = 1
		Me.umeAgeCategoryId.Tag = "AgeCategoryId"
		'
		'lblDescription
		'
		Me.lblDescription.Location = New System.Drawing.Point(16, 88)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Size = New System.Drawing.Size(100, 20)
		Me.lblDescription.TabIndex = 18
		Me.lblDescription.Text = "Description"
		Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtDescription
		'
		Me.txtDescription.Location = New System.Drawing.Point(119, 88)
		Me.txtDescription.MaxLength = 30
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Size = New System.Drawing.Size(233, 20)
		Me.txtDescription.TabIndex = 2
		Me.txtDescription.Tag = "Description"
		Me.txtDescription.Text = ""
		'
		'grpMinimumAge
		'
		Me.grpMinimumAge.Controls.Add(Me.umeMinMonths)
		Me.grpMinimumAge.Controls.Add(Me.umeMinYears)
		Me.grpMinimumAge.Controls.Add(Me.lblMinMonths)
		Me.grpMinimumAge.Controls.Add(Me.lblMinYears)
		Me.grpMinimumAge.Location = New System.Drawing.Point(8, 128)
		Me.grpMinimumAge.Name = "grpMinimumAge"
		Me.grpMinimumAge.Size = New System.Drawing.Size(168, 100)
		Me.grpMinimumAge.TabIndex = 19
		Me.grpMinimumAge.TabStop = False
		Me.grpMinimumAge.Tag = "MinAgeGroup"
		Me.grpMinimumAge.Text = "Minimum Age"
		'
		'umeMinMonths
		'
		Me.umeMinMonths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
		Me.umeMinMonths.InputMask = "999"
		Me.umeMinMonths.Location = New System.Drawing.Point(104, 56)
		Me.umeMinMonths.Name = "umeMinMonths"
		Me.umeMinMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeMinMonths.Size = New System.Drawing.Size(36, 20)
		Me.umeMinMonths.TabIndex = 5
		Me.umeMinMonths.Tag = "MinMonths"
		'
		'umeMinYears
		'
		Me.umeMinYears.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
		Me.umeMinYears.InputMask = "999"
		Me.umeMinYears.Location = New System.Drawing.Point(104, 24)
		Me.umeMinYears.Name = "umeMinYears"
		Me.umeMinYears.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeMinYears.Size = New System.Drawing.Size(36, 20)
		Me.umeMinYears.TabIndex = 4
		Me.umeMinYears.Tag = "MinYears"
		'
		'lblMinMonths
		'
		Me.lblMinMonths.Location = New System.Drawing.Point(16, 56)
		Me.lblMinMonths.Name = "lblMinMonths"
		Me.lblMinMonths.Size = New System.Drawing.Size(80, 20)
		Me.lblMinMonths.TabIndex = 17
		Me.lblMinMonths.Text = "Months"
		Me.lblMinMonths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMinYears
		'
		Me.lblMinYears.Location = New System.Drawing.Point(16, 24)
		Me.lblMinYears.Name = "lblMinYears"
		Me.lblMinYears.Size = New System.Drawing.Size(80, 20)
		Me.lblMinYears.TabIndex = 16
		Me.lblMinYears.Text = "Years"
		Me.lblMinYears.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpMaximumAge
		'
		Me.grpMaximumAge.Controls.Add(Me.umeMaxMonths)
		Me.grpMaximumAge.Controls.Add(Me.umeMaxYears)
		Me.grpMaximumAge.Controls.Add(Me.lblMaxMonths)
		Me.grpMaximumAge.Controls.Add(Me.lblMaxYears)
		Me.grpMaximumAge.Location = New System.Drawing.Point(184, 128)
		Me.grpMaximumAge.Name = "grpMaximumAge"
		Me.grpMaximumAge.Size = New System.Drawing.Size(168, 100)
		Me.grpMaximumAge.TabIndex = 20
		Me.grpMaximumAge.TabStop = False
		Me.grpMaximumAge.Tag = "MaxAgeGroup"
		Me.grpMaximumAge.Text = "Maximum Age"
		'
		'umeMaxMonths
		'
		Me.umeMaxMonths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
		Me.umeMaxMonths.InputMask = "999"
		Me.umeMaxMonths.Location = New System.Drawing.Point(104, 56)
		Me.umeMaxMonths.Name = "umeMaxMonths"
		Me.umeMaxMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeMaxMonths.Size = New System.Drawing.Size(36, 20)
		Me.umeMaxMonths.TabIndex = 7
		Me.umeMaxMonths.Tag = "MaxMonths"
		'
		'umeMaxYears
		'
		Me.umeMaxYears.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
		Me.umeMaxYears.InputMask = "999"
		Me.umeMaxYears.Location = New System.Drawing.Point(104, 24)
		Me.umeMaxYears.Name = "umeMaxYears"
		Me.umeMaxYears.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
		Me.umeMaxYears.Size = New System.Drawing.Size(36, 20)
		Me.umeMaxYears.TabIndex = 6
		Me.umeMaxYears.Tag = "MaxYears"
		'
		'lblMaxMonths
		'
		Me.lblMaxMonths.Location = New System.Drawing.Point(16, 56)
		Me.lblMaxMonths.Name = "lblMaxMonths"
		Me.lblMaxMonths.Size = New System.Drawing.Size(80, 20)
		Me.lblMaxMonths.TabIndex = 17
		Me.lblMaxMonths.Text = "Months"
		Me.lblMaxMonths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxYears
		'
		Me.lblMaxYears.Location = New System.Drawing.Point(16, 24)
		Me.lblMaxYears.Name = "lblMaxYears"
		Me.lblMaxYears.Size = New System.Drawing.Size(80, 20)
		Me.lblMaxYears.TabIndex = 16
		Me.lblMaxYears.Text = "Years"
		Me.lblMaxYears.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(187, 248)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.TabIndex = 21
		Me.btnOK.Text = "OK"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(275, 248)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.TabIndex = 22
		Me.btnCancel.Text = "Cancel"
		'
		'frmUpdateAgeCategory
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(362, 288)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.grpMaximumAge)
		Me.Controls.Add(Me.grpMinimumAge)
		Me.Controls.Add(Me.txtDescription)
		Me.Controls.Add(Me.lblDescription)
		Me.Controls.Add(Me.umeAgeCategoryId)
		Me.Controls.Add(Me.lblAgeCategory)
		Me.Controls.Add(Me.cboWICStatus)
		Me.Controls.Add(Me.lblWicCategory)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUpdateAgeCategory"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "frmUpdateAgeCategory"
		Me.grpMinimumAge.ResumeLayout(False)
		Me.grpMaximumAge.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
