Partial Class frmCertifyApplicant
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

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents chkScheduleAppt As System.Windows.Forms.CheckBox
	Friend WithEvents lblCertDueDate As System.Windows.Forms.Label
	Friend WithEvents lblPriority As System.Windows.Forms.Label
	Friend WithEvents lblStatus As System.Windows.Forms.Label
	Friend WithEvents lblPriorityVal As System.Windows.Forms.Label
	Friend WithEvents lblCertDueDateVal As System.Windows.Forms.Label
	Friend WithEvents chkGenerateCertNotice As System.Windows.Forms.CheckBox
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	<DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.btnOK = New System.Windows.Forms.Button()
		Me.chkScheduleAppt = New System.Windows.Forms.CheckBox()
		Me.lblCertDueDate = New System.Windows.Forms.Label()
		Me.lblPriority = New System.Windows.Forms.Label()
		Me.lblStatus = New System.Windows.Forms.Label()
		Me.lblPriorityVal = New System.Windows.Forms.Label()
		Me.lblCertDueDateVal = New System.Windows.Forms.Label()
		Me.chkGenerateCertNotice = New System.Windows.Forms.CheckBox()
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(280, 172)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.TabIndex = 5
		Me.btnCancel.Text = "Cancel"
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Location = New System.Drawing.Point(184, 172)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(80, 23)
		Me.btnOK.TabIndex = 4
		Me.btnOK.Text = "OK"
		'
		'chkScheduleAppt
		'
		Me.chkScheduleAppt.Checked = True
		Me.chkScheduleAppt.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkScheduleAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkScheduleAppt.Location = New System.Drawing.Point(124, 104)
		Me.chkScheduleAppt.Name = "chkScheduleAppt"
		Me.chkScheduleAppt.Size = New System.Drawing.Size(168, 24)
		Me.chkScheduleAppt.TabIndex = 3
		Me.chkScheduleAppt.Text = "Schedule Appointment"
		'
		'lblCertDueDate
		'
		Me.lblCertDueDate.Location = New System.Drawing.Point(51, 72)
		Me.lblCertDueDate.Name = "lblCertDueDate"
		Me.lblCertDueDate.Size = New System.Drawing.Size(137, 20)
		Me.lblCertDueDate.TabIndex = 2
		Me.lblCertDueDate.Text = "Certification End Date "
		Me.lblCertDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblPriority
		'
		Me.lblPriority.Location = New System.Drawing.Point(112, 40)
		Me.lblPriority.Name = "lblPriority"
		Me.lblPriority.Size = New System.Drawing.Size(76, 20)
		Me.lblPriority.TabIndex = 1
		Me.lblPriority.Text = "Priority"
		Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblStatus
		'
		Me.lblStatus.Location = New System.Drawing.Point(64, 8)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(288, 23)
		Me.lblStatus.TabIndex = 0
		Me.lblStatus.Text = "Applicant is certified to receive WIC benefits."
		Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPriorityVal
		'
		Me.lblPriorityVal.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.lblPriorityVal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblPriorityVal.Location = New System.Drawing.Point(196, 40)
		Me.lblPriorityVal.Name = "lblPriorityVal"
		Me.lblPriorityVal.Size = New System.Drawing.Size(100, 20)
		Me.lblPriorityVal.TabIndex = 6
		Me.lblPriorityVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblCertDueDateVal
		'
		Me.lblCertDueDateVal.ForeColor = System.Drawing.SystemColors.HotTrack
		Me.lblCertDueDateVal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCertDueDateVal.Location = New System.Drawing.Point(196, 72)
		Me.lblCertDueDateVal.Name = "lblCertDueDateVal"
		Me.lblCertDueDateVal.Size = New System.Drawing.Size(100, 20)
		Me.lblCertDueDateVal.TabIndex = 7
		Me.lblCertDueDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'chkGenerateCertNotice
		'
		Me.chkGenerateCertNotice.Checked = True
		Me.chkGenerateCertNotice.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkGenerateCertNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkGenerateCertNotice.Location = New System.Drawing.Point(124, 132)
		Me.chkGenerateCertNotice.Name = "chkGenerateCertNotice"
		Me.chkGenerateCertNotice.Size = New System.Drawing.Size(168, 24)
		Me.chkGenerateCertNotice.TabIndex = 8
		Me.chkGenerateCertNotice.Text = "Generate Certification Notice"
		'
		'frmCertifyApplicant
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(368, 208)
		Me.Controls.Add(Me.chkGenerateCertNotice)
		Me.Controls.Add(Me.chkScheduleAppt)
		Me.Controls.Add(Me.lblCertDueDateVal)
		Me.Controls.Add(Me.lblPriorityVal)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.lblCertDueDate)
		Me.Controls.Add(Me.lblPriority)
		Me.Controls.Add(Me.lblStatus)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Applicant_is_Certified_SCREEN.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCertifyApplicant"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = FormTitle
		Me.ResumeLayout(False)

	End Sub

End Class
