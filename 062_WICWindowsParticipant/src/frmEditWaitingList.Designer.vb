<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditWaitingList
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

    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppointScheduled As System.Windows.Forms.CheckBox
    Friend WithEvents chkTelephone As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkLetterSent As System.Windows.Forms.CheckBox
    Friend WithEvents lblApplicantName As System.Windows.Forms.Label
    Friend WithEvents lblTelephone1 As System.Windows.Forms.Label
    Friend WithEvents lblApplicantNameText As System.Windows.Forms.Label
    Friend WithEvents lblWicStatusText As System.Windows.Forms.Label
    Friend WithEvents lblTel1Text As System.Windows.Forms.Label
    Friend WithEvents lblApplicationDateText As System.Windows.Forms.Label
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents lblWaitinglistDateText As System.Windows.Forms.Label
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents chkMeetsEligibilityGuidelines As System.Windows.Forms.CheckBox
    Friend WithEvents lblApplicationDate As System.Windows.Forms.Label
    Friend WithEvents lblWaitingListDate As System.Windows.Forms.Label
    Friend WithEvents chkNoticeQueued As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblPriorityText As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEditWaitingList))
        Me.lblApplicantNameText = New System.Windows.Forms.Label
        Me.lblWicStatusText = New System.Windows.Forms.Label
        Me.lblTel1Text = New System.Windows.Forms.Label
        Me.lblApplicationDateText = New System.Windows.Forms.Label
        Me.lblWaitinglistDateText = New System.Windows.Forms.Label
        Me.lblApplicantName = New System.Windows.Forms.Label
        Me.lblWICStatus = New System.Windows.Forms.Label
        Me.lblTelephone1 = New System.Windows.Forms.Label
        Me.lblApplicationDate = New System.Windows.Forms.Label
        Me.lblWaitingListDate = New System.Windows.Forms.Label
        Me.chkMeetsEligibilityGuidelines = New System.Windows.Forms.CheckBox
        Me.chkCompleted = New System.Windows.Forms.CheckBox
        Me.chkAppointScheduled = New System.Windows.Forms.CheckBox
        Me.chkTelephone = New System.Windows.Forms.CheckBox
        Me.chkNoticeQueued = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkLetterSent = New System.Windows.Forms.CheckBox
        Me.grpInformation = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblPriorityText = New System.Windows.Forms.Label
        Me.lblPriority = New System.Windows.Forms.Label
        Me.grpInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblApplicantNameText
        '
        Me.lblApplicantNameText.Location = New System.Drawing.Point(12, 20)
        Me.lblApplicantNameText.Name = "lblApplicantNameText"
        Me.lblApplicantNameText.Size = New System.Drawing.Size(112, 23)
        Me.lblApplicantNameText.TabIndex = 0
        Me.lblApplicantNameText.Text = "Applicant Name"
        Me.lblApplicantNameText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWicStatusText
        '
        Me.lblWicStatusText.Location = New System.Drawing.Point(12, 48)
        Me.lblWicStatusText.Name = "lblWicStatusText"
        Me.lblWicStatusText.Size = New System.Drawing.Size(112, 23)
        Me.lblWicStatusText.TabIndex = 2
        Me.lblWicStatusText.Text = "WIC Status"
        Me.lblWicStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTel1Text
        '
        Me.lblTel1Text.Location = New System.Drawing.Point(12, 76)
        Me.lblTel1Text.Name = "lblTel1Text"
        Me.lblTel1Text.Size = New System.Drawing.Size(112, 23)
        Me.lblTel1Text.TabIndex = 4
        Me.lblTel1Text.Text = "Telephone Number 1"
        Me.lblTel1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApplicationDateText
        '
        Me.lblApplicationDateText.Location = New System.Drawing.Point(12, 104)
        Me.lblApplicationDateText.Name = "lblApplicationDateText"
        Me.lblApplicationDateText.Size = New System.Drawing.Size(112, 23)
        Me.lblApplicationDateText.TabIndex = 6
        Me.lblApplicationDateText.Text = "Application Date"
        Me.lblApplicationDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWaitinglistDateText
        '
        Me.lblWaitinglistDateText.Location = New System.Drawing.Point(12, 160)
        Me.lblWaitinglistDateText.Name = "lblWaitinglistDateText"
        Me.lblWaitinglistDateText.Size = New System.Drawing.Size(112, 23)
        Me.lblWaitinglistDateText.TabIndex = 8
        Me.lblWaitinglistDateText.Text = "Waiting List Date"
        Me.lblWaitinglistDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApplicantName
        '
        Me.lblApplicantName.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblApplicantName.Location = New System.Drawing.Point(128, 20)
        Me.lblApplicantName.Name = "lblApplicantName"
        Me.lblApplicantName.Size = New System.Drawing.Size(296, 23)
        Me.lblApplicantName.TabIndex = 1
        Me.lblApplicantName.Text = "JANE SAMPLE"
        Me.lblApplicantName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWICStatus
        '
        Me.lblWICStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWICStatus.Location = New System.Drawing.Point(128, 48)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(136, 23)
        Me.lblWICStatus.TabIndex = 3
        Me.lblWICStatus.Text = "Infant"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTelephone1
        '
        Me.lblTelephone1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTelephone1.Location = New System.Drawing.Point(128, 76)
        Me.lblTelephone1.Name = "lblTelephone1"
        Me.lblTelephone1.Size = New System.Drawing.Size(92, 23)
        Me.lblTelephone1.TabIndex = 5
        Me.lblTelephone1.Text = "(555) 555-0100"
        Me.lblTelephone1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApplicationDate
        '
        Me.lblApplicationDate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblApplicationDate.Location = New System.Drawing.Point(128, 104)
        Me.lblApplicationDate.Name = "lblApplicationDate"
        Me.lblApplicationDate.Size = New System.Drawing.Size(68, 23)
        Me.lblApplicationDate.TabIndex = 7
        Me.lblApplicationDate.Text = "02/16/2004"
        Me.lblApplicationDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWaitingListDate
        '
        Me.lblWaitingListDate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWaitingListDate.Location = New System.Drawing.Point(128, 160)
        Me.lblWaitingListDate.Name = "lblWaitingListDate"
        Me.lblWaitingListDate.Size = New System.Drawing.Size(68, 23)
        Me.lblWaitingListDate.TabIndex = 9
        Me.lblWaitingListDate.Text = "02/16/2004"
        Me.lblWaitingListDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMeetsEligibilityGuidelines
        '
        Me.chkMeetsEligibilityGuidelines.Enabled = False
        Me.chkMeetsEligibilityGuidelines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMeetsEligibilityGuidelines.Location = New System.Drawing.Point(428, 20)
        Me.chkMeetsEligibilityGuidelines.Name = "chkMeetsEligibilityGuidelines"
        Me.chkMeetsEligibilityGuidelines.Size = New System.Drawing.Size(188, 24)
        Me.chkMeetsEligibilityGuidelines.TabIndex = 10
        Me.chkMeetsEligibilityGuidelines.Text = "Meets Current Eligibility Guidelines"
        '
        'chkCompleted
        '
        Me.chkCompleted.Checked = True
        Me.chkCompleted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCompleted.Enabled = False
        Me.chkCompleted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCompleted.Location = New System.Drawing.Point(428, 40)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(188, 24)
        Me.chkCompleted.TabIndex = 11
        Me.chkCompleted.Text = "Completed Certification Attempt"
        '
        'chkAppointScheduled
        '
        Me.chkAppointScheduled.Enabled = False
        Me.chkAppointScheduled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAppointScheduled.Location = New System.Drawing.Point(428, 60)
        Me.chkAppointScheduled.Name = "chkAppointScheduled"
        Me.chkAppointScheduled.Size = New System.Drawing.Size(188, 24)
        Me.chkAppointScheduled.TabIndex = 12
        Me.chkAppointScheduled.Text = "Appointment Scheduled"
        '
        'chkTelephone
        '
        Me.chkTelephone.Checked = True
        Me.chkTelephone.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTelephone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTelephone.Location = New System.Drawing.Point(428, 80)
        Me.chkTelephone.Name = "chkTelephone"
        Me.chkTelephone.Size = New System.Drawing.Size(188, 24)
        Me.chkTelephone.TabIndex = 13
        Me.chkTelephone.Text = "Telephone Call Placed"
        '
        'chkNoticeQueued
        '
        Me.chkNoticeQueued.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoticeQueued.Location = New System.Drawing.Point(428, 120)
        Me.chkNoticeQueued.Name = "chkNoticeQueued"
        Me.chkNoticeQueued.Size = New System.Drawing.Size(188, 24)
        Me.chkNoticeQueued.TabIndex = 15
        Me.chkNoticeQueued.Text = "Notice Queued for Later Production"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(480, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(560, 208)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'chkLetterSent
        '
        Me.chkLetterSent.Checked = True
        Me.chkLetterSent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLetterSent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLetterSent.Location = New System.Drawing.Point(428, 100)
        Me.chkLetterSent.Name = "chkLetterSent"
        Me.chkLetterSent.Size = New System.Drawing.Size(188, 24)
        Me.chkLetterSent.TabIndex = 14
        Me.chkLetterSent.Text = "Letter Sent"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.lblPriority)
        Me.grpInformation.Controls.Add(Me.lblPriorityText)
        Me.grpInformation.Controls.Add(Me.lblWicStatusText)
        Me.grpInformation.Controls.Add(Me.lblWaitingListDate)
        Me.grpInformation.Controls.Add(Me.chkMeetsEligibilityGuidelines)
        Me.grpInformation.Controls.Add(Me.chkCompleted)
        Me.grpInformation.Controls.Add(Me.chkTelephone)
        Me.grpInformation.Controls.Add(Me.chkLetterSent)
        Me.grpInformation.Controls.Add(Me.chkAppointScheduled)
        Me.grpInformation.Controls.Add(Me.lblWaitinglistDateText)
        Me.grpInformation.Controls.Add(Me.lblApplicantName)
        Me.grpInformation.Controls.Add(Me.lblWICStatus)
        Me.grpInformation.Controls.Add(Me.lblApplicantNameText)
        Me.grpInformation.Controls.Add(Me.chkNoticeQueued)
        Me.grpInformation.Controls.Add(Me.lblTelephone1)
        Me.grpInformation.Controls.Add(Me.lblApplicationDateText)
        Me.grpInformation.Controls.Add(Me.lblTel1Text)
        Me.grpInformation.Controls.Add(Me.lblApplicationDate)
        Me.grpInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInformation.Location = New System.Drawing.Point(8, 4)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(628, 200)
        Me.grpInformation.TabIndex = 18
        Me.grpInformation.TabStop = False
        '
        'lblPriorityText
        '
        Me.lblPriorityText.Location = New System.Drawing.Point(12, 132)
        Me.lblPriorityText.Name = "lblPriorityText"
        Me.lblPriorityText.Size = New System.Drawing.Size(112, 23)
        Me.lblPriorityText.TabIndex = 16
        Me.lblPriorityText.Text = "Priority"
        Me.lblPriorityText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPriority
        '
        Me.lblPriority.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblPriority.Location = New System.Drawing.Point(128, 132)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(68, 23)
        Me.lblPriority.TabIndex = 17
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmEditWaitingList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(642, 238)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Edit_Waiting_List_Member_Information_SCREEN.htm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditWaitingList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Waiting List Member Information"
        Me.grpInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
