Partial Class frmSplash
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.Location = New System.Drawing.Point(120, 16)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(435, 176)
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Label1
		'
		Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
		Me.Label1.Location = New System.Drawing.Point(16, 200)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(632, 23)
		Me.Label1.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
		Me.Label2.Location = New System.Drawing.Point(16, 272)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(632, 23)
		Me.Label2.TabIndex = 2
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(16, 232)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(632, 23)
		Me.ProgressBar1.TabIndex = 3
		'
		'ProgressBar2
		'
		Me.ProgressBar2.Location = New System.Drawing.Point(16, 304)
		Me.ProgressBar2.Name = "ProgressBar2"
		Me.ProgressBar2.Size = New System.Drawing.Size(632, 23)
		Me.ProgressBar2.TabIndex = 4
		'
		'frmSplash
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.ClientSize = New System.Drawing.Size(680, 336)
		Me.ControlBox = False
		Me.Controls.Add(Me.ProgressBar2)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.PictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
		Me.Name = "frmSplash"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
