Namespace WIC.AgencyOutreach
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintSelection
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

	Friend WithEvents lblSelectOuput As System.Windows.Forms.Label
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnAddressLabels As System.Windows.Forms.Button
	Friend WithEvents btnReports As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintSelection))
        Me.lblSelectOuput = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAddressLabels = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSelectOuput
        '
        Me.lblSelectOuput.Location = New System.Drawing.Point(28, 12)
        Me.lblSelectOuput.Name = "lblSelectOuput"
        Me.lblSelectOuput.Size = New System.Drawing.Size(156, 16)
        Me.lblSelectOuput.TabIndex = 0
        Me.lblSelectOuput.Text = "Select type of system output"
        Me.lblSelectOuput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(128, 124)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'btnAddressLabels
        '
        Me.btnAddressLabels.Location = New System.Drawing.Point(112, 36)
        Me.btnAddressLabels.Name = "btnAddressLabels"
        Me.btnAddressLabels.Size = New System.Drawing.Size(96, 72)
        Me.btnAddressLabels.TabIndex = 5
        Me.btnAddressLabels.Text = "Address Labels"
        Me.btnAddressLabels.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnReports
        '
        Me.btnReports.Image = CType(resources.GetObject("btnReports.Image"), System.Drawing.Image)
        Me.btnReports.Location = New System.Drawing.Point(8, 36)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(96, 72)
        Me.btnReports.TabIndex = 4
        Me.btnReports.Text = "Reports"
        Me.btnReports.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmPrintSelection
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(218, 155)
        Me.Controls.Add(Me.btnAddressLabels)
        Me.Controls.Add(Me.btnReports)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblSelectOuput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintSelection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = WindowTitle
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
