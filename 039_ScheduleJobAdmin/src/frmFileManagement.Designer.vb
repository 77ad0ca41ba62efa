Partial Public Class frmFileManagement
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

	Friend WithEvents btnApply As System.Windows.Forms.Button
	Friend WithEvents grpFileManagementAdmin As WIC.Windows.Common.GroupBox
	Friend WithEvents chkRemoveCurrentlyExe As System.Windows.Forms.CheckBox
	Friend WithEvents chkPurgeJobStatus As System.Windows.Forms.CheckBox
	Friend WithEvents lblProcessID As System.Windows.Forms.Label
	Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboProcessID As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpFileManagementAdmin = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboProcessID = New System.Windows.Forms.ComboBox
        Me.lblProcessID = New System.Windows.Forms.Label
        Me.chkPurgeJobStatus = New System.Windows.Forms.CheckBox
        Me.chkRemoveCurrentlyExe = New System.Windows.Forms.CheckBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFileManagementAdmin.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFileManagementAdmin
        '
        Me.grpFileManagementAdmin.Controls.Add(Me.cboProcessID)
        Me.grpFileManagementAdmin.Controls.Add(Me.lblProcessID)
        Me.grpFileManagementAdmin.Controls.Add(Me.chkPurgeJobStatus)
        Me.grpFileManagementAdmin.Controls.Add(Me.chkRemoveCurrentlyExe)
        Me.grpFileManagementAdmin.Controls.Add(Me.btnApply)
        Me.grpFileManagementAdmin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFileManagementAdmin.Location = New System.Drawing.Point(8, 8)
        Me.grpFileManagementAdmin.Name = "grpFileManagementAdmin"
        Me.grpFileManagementAdmin.Size = New System.Drawing.Size(584, 104)
        Me.grpFileManagementAdmin.TabIndex = 0
        Me.grpFileManagementAdmin.TabStop = False
        Me.grpFileManagementAdmin.Text = "File Management Administrative Functions"
        '
        'cboProcessID
        '
        Me.cboProcessID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProcessID.Location = New System.Drawing.Point(360, 23)
        Me.cboProcessID.Name = "cboProcessID"
        Me.cboProcessID.Size = New System.Drawing.Size(216, 21)
        Me.cboProcessID.TabIndex = 3
        '
        'lblProcessID
        '
        Me.lblProcessID.Location = New System.Drawing.Point(296, 24)
        Me.lblProcessID.Name = "lblProcessID"
        Me.lblProcessID.Size = New System.Drawing.Size(64, 16)
        Me.lblProcessID.TabIndex = 2
        Me.lblProcessID.Text = "Process ID"
        '
        'chkPurgeJobStatus
        '
        Me.chkPurgeJobStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPurgeJobStatus.Location = New System.Drawing.Point(24, 56)
        Me.chkPurgeJobStatus.Name = "chkPurgeJobStatus"
        Me.chkPurgeJobStatus.Size = New System.Drawing.Size(272, 16)
        Me.chkPurgeJobStatus.TabIndex = 1
        Me.chkPurgeJobStatus.Text = "Purge Job Status History Table"
        '
        'chkRemoveCurrentlyExe
        '
        Me.chkRemoveCurrentlyExe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRemoveCurrentlyExe.Location = New System.Drawing.Point(24, 24)
        Me.chkRemoveCurrentlyExe.Name = "chkRemoveCurrentlyExe"
        Me.chkRemoveCurrentlyExe.Size = New System.Drawing.Size(264, 16)
        Me.chkRemoveCurrentlyExe.TabIndex = 0
        Me.chkRemoveCurrentlyExe.Text = "Remove from Currently Executing Table"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(488, 72)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(88, 24)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "&Apply"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(496, 120)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmFileManagement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(600, 150)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpFileManagementAdmin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "JobAdmn\File_Management_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "frmFileManagement"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Management"
        Me.grpFileManagementAdmin.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
