<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOtherWicPrograms
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents grpOtherProgram As System.Windows.Forms.GroupBox
	Friend WithEvents dgOtherProgram As WIC.Windows.Common.DataGrid
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnEdit As System.Windows.Forms.Button
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpOtherProgram = New System.Windows.Forms.GroupBox
        Me.dgOtherProgram = New WIC.Windows.Common.DataGrid
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpOtherProgram.SuspendLayout()
        CType(Me.dgOtherProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOtherProgram
        '
        Me.grpOtherProgram.Controls.Add(Me.dgOtherProgram)
        Me.grpOtherProgram.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOtherProgram.Location = New System.Drawing.Point(8, 9)
        Me.grpOtherProgram.Name = "grpOtherProgram"
        Me.grpOtherProgram.Size = New System.Drawing.Size(544, 216)
        Me.grpOtherProgram.TabIndex = 0
        Me.grpOtherProgram.TabStop = False
        '
        'dgOtherProgram
        '
        Me.dgOtherProgram.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgOtherProgram.CaptionVisible = False
        Me.dgOtherProgram.DataMember = ""
        Me.dgOtherProgram.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgOtherProgram.Location = New System.Drawing.Point(8, 16)
        Me.dgOtherProgram.Mode = WIC.Windows.Common.SelectionMode.Browse
        Me.dgOtherProgram.Name = "dgOtherProgram"
        Me.dgOtherProgram.ReadOnly = True
        Me.dgOtherProgram.Size = New System.Drawing.Size(528, 192)
        Me.dgOtherProgram.TabIndex = 1
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(388, 236)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 23)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(304, 236)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 23)
        Me.btnEdit.TabIndex = 12
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(220, 236)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 23)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "&Add"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(472, 236)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Close"
        '
        'frmOtherWicPrograms
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(558, 268)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpOtherProgram)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Other_WIC_Programs_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOtherWicPrograms"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpOtherProgram.ResumeLayout(False)
        CType(Me.dgOtherProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
