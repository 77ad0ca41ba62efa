<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMedicalHome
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
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.btnCancel = New System.Windows.Forms.Button
		Me.lblName = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.txtName = New System.Windows.Forms.TextBox
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(216, 72)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.TabIndex = 5
		Me.btnCancel.Text = "Cancel"
		'
		'lblName
		'
		Me.lblName.Location = New System.Drawing.Point(0, 36)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(68, 20)
		Me.lblName.TabIndex = 0
		Me.lblName.Text = "Name"
		Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(136, 72)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.TabIndex = 4
		Me.btnOK.Text = "OK"
		'
		'txtName
		'
		Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtName.Location = New System.Drawing.Point(72, 36)
		Me.txtName.MaxLength = 30
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(220, 20)
		Me.txtName.TabIndex = 2
		Me.txtName.Tag = "Name"
		Me.txtName.Text = ""
		'
		'frmUpdateMedicalHome
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(306, 112)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
		Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Medical_Home_SCREEN.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUpdateMedicalHome"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Add MedicalHome"
		Me.ResumeLayout(False)

	End Sub

End Class
