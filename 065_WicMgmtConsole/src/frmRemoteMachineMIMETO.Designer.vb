Partial Class frmRemoteMachineMIMETO
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlEnableDisable As System.Windows.Forms.Panel
    Friend WithEvents btnForceCheckIn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCheckInOutStatus As System.Windows.Forms.Label
    Friend WithEvents lblCheckInOutStatusCAPTION As System.Windows.Forms.Label
    Friend WithEvents lblCheckInOutStatusDate As System.Windows.Forms.Label
    Friend WithEvents lblCheckInOutStatusDateCAPTION As System.Windows.Forms.Label
    Friend WithEvents lblCheckInOutStatusBy As System.Windows.Forms.Label
    Friend WithEvents dgvMACAddresses As System.Windows.Forms.DataGridView
    Friend WithEvents gbMACAddresses As System.Windows.Forms.GroupBox
    Friend WithEvents lblCheckInOutStatusByCAPTION As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboApproved As System.Windows.Forms.ComboBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtMachineID = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblMachineID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlEnableDisable = New System.Windows.Forms.Panel
        Me.cboApproved = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.gbMACAddresses = New System.Windows.Forms.GroupBox
        Me.dgvMACAddresses = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCheckInOutStatusDate = New System.Windows.Forms.Label
        Me.lblCheckInOutStatusDateCAPTION = New System.Windows.Forms.Label
        Me.lblCheckInOutStatusBy = New System.Windows.Forms.Label
        Me.lblCheckInOutStatusByCAPTION = New System.Windows.Forms.Label
        Me.lblCheckInOutStatus = New System.Windows.Forms.Label
        Me.lblCheckInOutStatusCAPTION = New System.Windows.Forms.Label
        Me.btnForceCheckIn = New System.Windows.Forms.Button
        Me.pnlEnableDisable.SuspendLayout()
        Me.gbMACAddresses.SuspendLayout()
        CType(Me.dgvMACAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMachineID
        '
        Me.txtMachineID.Location = New System.Drawing.Point(174, 16)
        Me.txtMachineID.MaxLength = 100
        Me.txtMachineID.Name = "txtMachineID"
        Me.txtMachineID.Size = New System.Drawing.Size(253, 20)
        Me.txtMachineID.TabIndex = 1
        Me.txtMachineID.Tag = "MAC Address"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(174, 38)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(328, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Tag = "Description"
        '
        'lblMachineID
        '
        Me.lblMachineID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMachineID.Location = New System.Drawing.Point(99, 19)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(71, 14)
        Me.lblMachineID.TabIndex = 0
        Me.lblMachineID.Text = "Machine ID"
        Me.lblMachineID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(110, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Description"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(362, 493)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(447, 493)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'pnlEnableDisable
        '
        Me.pnlEnableDisable.Controls.Add(Me.cboApproved)
        Me.pnlEnableDisable.Controls.Add(Me.Label4)
        Me.pnlEnableDisable.Controls.Add(Me.gbMACAddresses)
        Me.pnlEnableDisable.Controls.Add(Me.GroupBox1)
        Me.pnlEnableDisable.Controls.Add(Me.txtMachineID)
        Me.pnlEnableDisable.Controls.Add(Me.txtDescription)
        Me.pnlEnableDisable.Controls.Add(Me.lblMachineID)
        Me.pnlEnableDisable.Controls.Add(Me.Label1)
        Me.pnlEnableDisable.Location = New System.Drawing.Point(10, 10)
        Me.pnlEnableDisable.Name = "pnlEnableDisable"
        Me.pnlEnableDisable.Size = New System.Drawing.Size(513, 477)
        Me.pnlEnableDisable.TabIndex = 0
        '
        'cboApproved
        '
        Me.cboApproved.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboApproved.FormattingEnabled = True
        Me.cboApproved.Location = New System.Drawing.Point(174, 104)
        Me.cboApproved.Name = "cboApproved"
        Me.cboApproved.Size = New System.Drawing.Size(121, 21)
        Me.cboApproved.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(89, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Approved"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbMACAddresses
        '
        Me.gbMACAddresses.Controls.Add(Me.dgvMACAddresses)
        Me.gbMACAddresses.Location = New System.Drawing.Point(18, 134)
        Me.gbMACAddresses.Name = "gbMACAddresses"
        Me.gbMACAddresses.Size = New System.Drawing.Size(484, 187)
        Me.gbMACAddresses.TabIndex = 10
        Me.gbMACAddresses.TabStop = False
        Me.gbMACAddresses.Text = "MAC Addresses"
        '
        'dgvMACAddresses
        '
        Me.dgvMACAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMACAddresses.Location = New System.Drawing.Point(9, 19)
        Me.dgvMACAddresses.Name = "dgvMACAddresses"
        Me.dgvMACAddresses.Size = New System.Drawing.Size(469, 155)
        Me.dgvMACAddresses.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCheckInOutStatusDate)
        Me.GroupBox1.Controls.Add(Me.lblCheckInOutStatusDateCAPTION)
        Me.GroupBox1.Controls.Add(Me.lblCheckInOutStatusBy)
        Me.GroupBox1.Controls.Add(Me.lblCheckInOutStatusByCAPTION)
        Me.GroupBox1.Controls.Add(Me.lblCheckInOutStatus)
        Me.GroupBox1.Controls.Add(Me.lblCheckInOutStatusCAPTION)
        Me.GroupBox1.Controls.Add(Me.btnForceCheckIn)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 329)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(484, 117)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Check In/Check Out Information"
        '
        'lblCheckInOutStatusDate
        '
        Me.lblCheckInOutStatusDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCheckInOutStatusDate.Location = New System.Drawing.Point(85, 57)
        Me.lblCheckInOutStatusDate.Name = "lblCheckInOutStatusDate"
        Me.lblCheckInOutStatusDate.Size = New System.Drawing.Size(166, 14)
        Me.lblCheckInOutStatusDate.TabIndex = 5
        Me.lblCheckInOutStatusDate.Text = "10/01/2012 09:53 AM"
        Me.lblCheckInOutStatusDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCheckInOutStatusDateCAPTION
        '
        Me.lblCheckInOutStatusDateCAPTION.Location = New System.Drawing.Point(6, 57)
        Me.lblCheckInOutStatusDateCAPTION.Name = "lblCheckInOutStatusDateCAPTION"
        Me.lblCheckInOutStatusDateCAPTION.Size = New System.Drawing.Size(75, 14)
        Me.lblCheckInOutStatusDateCAPTION.TabIndex = 4
        Me.lblCheckInOutStatusDateCAPTION.Text = "On"
        Me.lblCheckInOutStatusDateCAPTION.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCheckInOutStatusBy
        '
        Me.lblCheckInOutStatusBy.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCheckInOutStatusBy.Location = New System.Drawing.Point(85, 38)
        Me.lblCheckInOutStatusBy.Name = "lblCheckInOutStatusBy"
        Me.lblCheckInOutStatusBy.Size = New System.Drawing.Size(166, 14)
        Me.lblCheckInOutStatusBy.TabIndex = 3
        Me.lblCheckInOutStatusBy.Text = "Admin"
        Me.lblCheckInOutStatusBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCheckInOutStatusByCAPTION
        '
        Me.lblCheckInOutStatusByCAPTION.Location = New System.Drawing.Point(6, 38)
        Me.lblCheckInOutStatusByCAPTION.Name = "lblCheckInOutStatusByCAPTION"
        Me.lblCheckInOutStatusByCAPTION.Size = New System.Drawing.Size(75, 14)
        Me.lblCheckInOutStatusByCAPTION.TabIndex = 2
        Me.lblCheckInOutStatusByCAPTION.Text = "By"
        Me.lblCheckInOutStatusByCAPTION.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCheckInOutStatus
        '
        Me.lblCheckInOutStatus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCheckInOutStatus.Location = New System.Drawing.Point(85, 19)
        Me.lblCheckInOutStatus.Name = "lblCheckInOutStatus"
        Me.lblCheckInOutStatus.Size = New System.Drawing.Size(166, 14)
        Me.lblCheckInOutStatus.TabIndex = 1
        Me.lblCheckInOutStatus.Text = "CHECKED OUT"
        Me.lblCheckInOutStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCheckInOutStatusCAPTION
        '
        Me.lblCheckInOutStatusCAPTION.Location = New System.Drawing.Point(6, 19)
        Me.lblCheckInOutStatusCAPTION.Name = "lblCheckInOutStatusCAPTION"
        Me.lblCheckInOutStatusCAPTION.Size = New System.Drawing.Size(75, 14)
        Me.lblCheckInOutStatusCAPTION.TabIndex = 0
        Me.lblCheckInOutStatusCAPTION.Text = "Status"
        Me.lblCheckInOutStatusCAPTION.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnForceCheckIn
        '
        Me.btnForceCheckIn.Location = New System.Drawing.Point(28, 80)
        Me.btnForceCheckIn.Name = "btnForceCheckIn"
        Me.btnForceCheckIn.Size = New System.Drawing.Size(155, 30)
        Me.btnForceCheckIn.TabIndex = 6
        Me.btnForceCheckIn.Text = "&Reset MIMETO Machine"
        Me.btnForceCheckIn.UseVisualStyleBackColor = True
        '
        'frmRemoteMachineMIMETO
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(534, 528)
        Me.Controls.Add(Me.pnlEnableDisable)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\Remote_Machine_Profile_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRemoteMachineMIMETO"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remote Machine Profile"
        Me.pnlEnableDisable.ResumeLayout(False)
        Me.pnlEnableDisable.PerformLayout()
        Me.gbMACAddresses.ResumeLayout(False)
        CType(Me.dgvMACAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtMachineID As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblMachineID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
