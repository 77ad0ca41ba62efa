Option Explicit On 
Namespace WIC.AgencyOutreach
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintAddressLabels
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
	Friend WithEvents lblCounty As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents lblZip As System.Windows.Forms.Label
	Friend WithEvents umeZip As WIC.Windows.Common.UltraMaskedEditControl
	Friend WithEvents CtlAddressLabels As WIC.Windows.Common.ctlAddressLabels
	Friend WithEvents cboCounty As System.Windows.Forms.ComboBox

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintAddressLabels))
        Me.lblCounty = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblZip = New System.Windows.Forms.Label
        Me.CtlAddressLabels = New WIC.Windows.Common.ctlAddressLabels
        Me.umeZip = New WIC.Windows.Common.UltraMaskedEditControl
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lblCounty
        '
        Me.lblCounty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCounty.Location = New System.Drawing.Point(20, 12)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(56, 21)
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(313, 263)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(221, 263)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'lblZip
        '
        Me.lblZip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblZip.Location = New System.Drawing.Point(19, 40)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(56, 21)
        Me.lblZip.TabIndex = 0
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.Location = New System.Drawing.Point(19, 65)
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(416, 184)
        Me.CtlAddressLabels.TabIndex = 6
        '
        'umeZip
        '
        Me.umeZip.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeZip.InputMask = "#####"
        Me.umeZip.Location = New System.Drawing.Point(80, 38)
        Me.umeZip.Name = "umeZip"
        Me.umeZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZip.Size = New System.Drawing.Size(72, 20)
        Me.umeZip.TabIndex = 2
        Me.umeZip.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.umeZip.Tag = "Zip"
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Location = New System.Drawing.Point(80, 12)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(216, 21)
        Me.cboCounty.TabIndex = 1
        Me.cboCounty.Tag = "County"
        '
        'frmPrintAddressLabels
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(446, 296)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.umeZip)
        Me.Controls.Add(Me.CtlAddressLabels)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblCounty)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintAddressLabels"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Produce Outreach Database Labels"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
