Namespace WIC.Windows.Calendar

    Partial Class frmConfirmAppointment

#Region "Windows Form Designer generated code "

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private components As System.ComponentModel.IContainer

        Friend WithEvents lblApptTypeText As System.Windows.Forms.Label
        Friend WithEvents lblParticipantText As System.Windows.Forms.Label
        Friend WithEvents lblApptTypeVal As System.Windows.Forms.Label
        Friend WithEvents lblParticipantVal As System.Windows.Forms.Label
        Friend WithEvents pnlTop As System.Windows.Forms.Panel
        Friend WithEvents lblFrom As System.Windows.Forms.Label
        Friend WithEvents pnlBottom As System.Windows.Forms.Panel
        Friend WithEvents btnCancel As System.Windows.Forms.Button
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents grpApptNotice As System.Windows.Forms.GroupBox
        Friend WithEvents chkGenApptNotice As System.Windows.Forms.CheckBox
        Friend WithEvents lblToWicCategoryVal As System.Windows.Forms.Label
        Friend WithEvents lblToResourceText As System.Windows.Forms.Label
        Friend WithEvents lblToApptTimeText As System.Windows.Forms.Label
        Friend WithEvents lblToApptDateText As System.Windows.Forms.Label
        Friend WithEvents lblToClinicText As System.Windows.Forms.Label
        Friend WithEvents lblToClinicVal As System.Windows.Forms.Label
        Friend WithEvents lblToResourceVal As System.Windows.Forms.Label
        Friend WithEvents lblToApptTimeVal As System.Windows.Forms.Label
        Friend WithEvents lblToApptDateVal As System.Windows.Forms.Label
        Friend WithEvents radLater As System.Windows.Forms.RadioButton
        Friend WithEvents radNow As System.Windows.Forms.RadioButton
        Friend WithEvents lblToWicCategoryText As System.Windows.Forms.Label
        Friend WithEvents lblFromWicCategoryText As System.Windows.Forms.Label
        Friend WithEvents lblFromWicCategoryVal As System.Windows.Forms.Label
        Friend WithEvents lblFromResourceText As System.Windows.Forms.Label
        Friend WithEvents lblFromApptTimeText As System.Windows.Forms.Label
        Friend WithEvents lblFromApptDateText As System.Windows.Forms.Label
        Friend WithEvents lblFromClinicText As System.Windows.Forms.Label
        Friend WithEvents lblFromClinicVal As System.Windows.Forms.Label
        Friend WithEvents lblFromResourceVal As System.Windows.Forms.Label
        Friend WithEvents lblFromApptTimeVal As System.Windows.Forms.Label
        Friend WithEvents lblFromApptDateVal As System.Windows.Forms.Label
        Friend WithEvents lblTo As System.Windows.Forms.Label
        Friend WithEvents pnlFromDetails As System.Windows.Forms.Panel
        Friend WithEvents pnlToDetails As System.Windows.Forms.Panel
        Friend WithEvents pnlTo As System.Windows.Forms.Panel
        Friend WithEvents chkGenOfficialNotice As System.Windows.Forms.CheckBox
        Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.pnlTop = New System.Windows.Forms.Panel
            Me.lblApptTypeText = New System.Windows.Forms.Label
            Me.lblParticipantText = New System.Windows.Forms.Label
            Me.lblApptTypeVal = New System.Windows.Forms.Label
            Me.lblParticipantVal = New System.Windows.Forms.Label
            Me.pnlFromDetails = New System.Windows.Forms.Panel
            Me.lblFromWicCategoryText = New System.Windows.Forms.Label
            Me.lblFromWicCategoryVal = New System.Windows.Forms.Label
            Me.lblFromResourceText = New System.Windows.Forms.Label
            Me.lblFromApptTimeText = New System.Windows.Forms.Label
            Me.lblFromApptDateText = New System.Windows.Forms.Label
            Me.lblFromClinicText = New System.Windows.Forms.Label
            Me.lblFromClinicVal = New System.Windows.Forms.Label
            Me.lblFromResourceVal = New System.Windows.Forms.Label
            Me.lblFromApptTimeVal = New System.Windows.Forms.Label
            Me.lblFromApptDateVal = New System.Windows.Forms.Label
            Me.lblFrom = New System.Windows.Forms.Label
            Me.pnlTo = New System.Windows.Forms.Panel
            Me.lblTo = New System.Windows.Forms.Label
            Me.pnlToDetails = New System.Windows.Forms.Panel
            Me.lblToWicCategoryText = New System.Windows.Forms.Label
            Me.lblToWicCategoryVal = New System.Windows.Forms.Label
            Me.lblToResourceText = New System.Windows.Forms.Label
            Me.lblToApptTimeText = New System.Windows.Forms.Label
            Me.lblToApptDateText = New System.Windows.Forms.Label
            Me.lblToClinicText = New System.Windows.Forms.Label
            Me.lblToClinicVal = New System.Windows.Forms.Label
            Me.lblToResourceVal = New System.Windows.Forms.Label
            Me.lblToApptTimeVal = New System.Windows.Forms.Label
            Me.lblToApptDateVal = New System.Windows.Forms.Label
            Me.pnlBottom = New System.Windows.Forms.Panel
            Me.btnCancel = New System.Windows.Forms.Button
            Me.btnOK = New System.Windows.Forms.Button
            Me.grpApptNotice = New System.Windows.Forms.GroupBox
            Me.chkGenOfficialNotice = New System.Windows.Forms.CheckBox
            Me.radLater = New System.Windows.Forms.RadioButton
            Me.radNow = New System.Windows.Forms.RadioButton
            Me.chkGenApptNotice = New System.Windows.Forms.CheckBox
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
            Me.pnlTop.SuspendLayout()
            Me.pnlFromDetails.SuspendLayout()
            Me.pnlTo.SuspendLayout()
            Me.pnlToDetails.SuspendLayout()
            Me.pnlBottom.SuspendLayout()
            Me.grpApptNotice.SuspendLayout()
            Me.SuspendLayout()
            '
            'pnlTop
            '
            Me.pnlTop.Controls.Add(Me.lblApptTypeText)
            Me.pnlTop.Controls.Add(Me.lblParticipantText)
            Me.pnlTop.Controls.Add(Me.lblApptTypeVal)
            Me.pnlTop.Controls.Add(Me.lblParticipantVal)
            Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
            Me.pnlTop.Location = New System.Drawing.Point(0, 0)
            Me.pnlTop.Name = "pnlTop"
            Me.pnlTop.Size = New System.Drawing.Size(407, 74)
            Me.pnlTop.TabIndex = 70
            '
            'lblApptTypeText
            '
            Me.lblApptTypeText.Location = New System.Drawing.Point(0, 38)
            Me.lblApptTypeText.Name = "lblApptTypeText"
            Me.lblApptTypeText.Size = New System.Drawing.Size(108, 14)
            Me.lblApptTypeText.TabIndex = 70
            Me.lblApptTypeText.Text = "Appointment Type"
            Me.lblApptTypeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblParticipantText
            '
            Me.lblParticipantText.Location = New System.Drawing.Point(44, 8)
            Me.lblParticipantText.Name = "lblParticipantText"
            Me.lblParticipantText.Size = New System.Drawing.Size(64, 14)
            Me.lblParticipantText.TabIndex = 69
            Me.lblParticipantText.Text = "Participant"
            Me.lblParticipantText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblApptTypeVal
            '
            Me.lblApptTypeVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblApptTypeVal.Location = New System.Drawing.Point(114, 38)
            Me.lblApptTypeVal.Name = "lblApptTypeVal"
            Me.lblApptTypeVal.Size = New System.Drawing.Size(285, 26)
            Me.lblApptTypeVal.TabIndex = 68
            Me.lblApptTypeVal.Text = "Individual Nutrition Education/Check Pickup"
            '
            'lblParticipantVal
            '
            Me.lblParticipantVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblParticipantVal.Location = New System.Drawing.Point(114, 8)
            Me.lblParticipantVal.Name = "lblParticipantVal"
            Me.lblParticipantVal.Size = New System.Drawing.Size(285, 26)
            Me.lblParticipantVal.TabIndex = 67
            Me.lblParticipantVal.Text = "Doe, Jane A"
            '
            'pnlFromDetails
            '
            Me.pnlFromDetails.Controls.Add(Me.lblFromWicCategoryText)
            Me.pnlFromDetails.Controls.Add(Me.lblFromWicCategoryVal)
            Me.pnlFromDetails.Controls.Add(Me.lblFromResourceText)
            Me.pnlFromDetails.Controls.Add(Me.lblFromApptTimeText)
            Me.pnlFromDetails.Controls.Add(Me.lblFromApptDateText)
            Me.pnlFromDetails.Controls.Add(Me.lblFromClinicText)
            Me.pnlFromDetails.Controls.Add(Me.lblFromClinicVal)
            Me.pnlFromDetails.Controls.Add(Me.lblFromResourceVal)
            Me.pnlFromDetails.Controls.Add(Me.lblFromApptTimeVal)
            Me.pnlFromDetails.Controls.Add(Me.lblFromApptDateVal)
            Me.pnlFromDetails.Controls.Add(Me.lblFrom)
            Me.pnlFromDetails.Dock = System.Windows.Forms.DockStyle.Top
            Me.pnlFromDetails.Location = New System.Drawing.Point(0, 74)
            Me.pnlFromDetails.Name = "pnlFromDetails"
            Me.pnlFromDetails.Size = New System.Drawing.Size(407, 153)
            Me.pnlFromDetails.TabIndex = 71
            '
            'lblFromWicCategoryText
            '
            Me.lblFromWicCategoryText.Location = New System.Drawing.Point(28, 56)
            Me.lblFromWicCategoryText.Name = "lblFromWicCategoryText"
            Me.lblFromWicCategoryText.Size = New System.Drawing.Size(80, 16)
            Me.lblFromWicCategoryText.TabIndex = 117
            Me.lblFromWicCategoryText.Text = "WIC Category"
            Me.lblFromWicCategoryText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblFromWicCategoryVal
            '
            Me.lblFromWicCategoryVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblFromWicCategoryVal.Location = New System.Drawing.Point(114, 56)
            Me.lblFromWicCategoryVal.Name = "lblFromWicCategoryVal"
            Me.lblFromWicCategoryVal.Size = New System.Drawing.Size(176, 16)
            Me.lblFromWicCategoryVal.TabIndex = 118
            Me.lblFromWicCategoryVal.Text = "Child"
            Me.lblFromWicCategoryVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblFromResourceText
            '
            Me.lblFromResourceText.Location = New System.Drawing.Point(28, 121)
            Me.lblFromResourceText.Name = "lblFromResourceText"
            Me.lblFromResourceText.Size = New System.Drawing.Size(80, 16)
            Me.lblFromResourceText.TabIndex = 115
            Me.lblFromResourceText.Text = "Resource"
            Me.lblFromResourceText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblFromApptTimeText
            '
            Me.lblFromApptTimeText.Location = New System.Drawing.Point(28, 101)
            Me.lblFromApptTimeText.Name = "lblFromApptTimeText"
            Me.lblFromApptTimeText.Size = New System.Drawing.Size(80, 16)
            Me.lblFromApptTimeText.TabIndex = 113
            Me.lblFromApptTimeText.Text = "Time"
            Me.lblFromApptTimeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblFromApptDateText
            '
            Me.lblFromApptDateText.Location = New System.Drawing.Point(28, 78)
            Me.lblFromApptDateText.Name = "lblFromApptDateText"
            Me.lblFromApptDateText.Size = New System.Drawing.Size(80, 16)
            Me.lblFromApptDateText.TabIndex = 111
            Me.lblFromApptDateText.Text = "Date"
            Me.lblFromApptDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblFromClinicText
            '
            Me.lblFromClinicText.Location = New System.Drawing.Point(28, 26)
            Me.lblFromClinicText.Name = "lblFromClinicText"
            Me.lblFromClinicText.Size = New System.Drawing.Size(80, 14)
            Me.lblFromClinicText.TabIndex = 109
            Me.lblFromClinicText.Text = "Clinic"
            Me.lblFromClinicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblFromClinicVal
            '
            Me.lblFromClinicVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblFromClinicVal.Location = New System.Drawing.Point(114, 26)
            Me.lblFromClinicVal.Name = "lblFromClinicVal"
            Me.lblFromClinicVal.Size = New System.Drawing.Size(285, 26)
            Me.lblFromClinicVal.TabIndex = 110
            Me.lblFromClinicVal.Text = "Sample Site 1"
            Me.lblFromClinicVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblFromResourceVal
            '
            Me.lblFromResourceVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblFromResourceVal.Location = New System.Drawing.Point(114, 123)
            Me.lblFromResourceVal.Name = "lblFromResourceVal"
            Me.lblFromResourceVal.Size = New System.Drawing.Size(136, 16)
            Me.lblFromResourceVal.TabIndex = 116
            Me.lblFromResourceVal.Text = "Clinic Staff"
            '
            'lblFromApptTimeVal
            '
            Me.lblFromApptTimeVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblFromApptTimeVal.Location = New System.Drawing.Point(114, 101)
            Me.lblFromApptTimeVal.Name = "lblFromApptTimeVal"
            Me.lblFromApptTimeVal.Size = New System.Drawing.Size(144, 16)
            Me.lblFromApptTimeVal.TabIndex = 114
            Me.lblFromApptTimeVal.Text = "10:00AM - 10:20AM"
            Me.lblFromApptTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblFromApptDateVal
            '
            Me.lblFromApptDateVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblFromApptDateVal.Location = New System.Drawing.Point(114, 78)
            Me.lblFromApptDateVal.Name = "lblFromApptDateVal"
            Me.lblFromApptDateVal.Size = New System.Drawing.Size(100, 16)
            Me.lblFromApptDateVal.TabIndex = 112
            Me.lblFromApptDateVal.Text = "09/16/2003"
            Me.lblFromApptDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblFrom
            '
            Me.lblFrom.Location = New System.Drawing.Point(25, 5)
            Me.lblFrom.Name = "lblFrom"
            Me.lblFrom.Size = New System.Drawing.Size(72, 16)
            Me.lblFrom.TabIndex = 88
            Me.lblFrom.Text = "***From***"
            '
            'pnlTo
            '
            Me.pnlTo.Controls.Add(Me.lblTo)
            Me.pnlTo.Dock = System.Windows.Forms.DockStyle.Top
            Me.pnlTo.Location = New System.Drawing.Point(0, 227)
            Me.pnlTo.Name = "pnlTo"
            Me.pnlTo.Size = New System.Drawing.Size(407, 28)
            Me.pnlTo.TabIndex = 72
            '
            'lblTo
            '
            Me.lblTo.Location = New System.Drawing.Point(20, 8)
            Me.lblTo.Name = "lblTo"
            Me.lblTo.Size = New System.Drawing.Size(64, 16)
            Me.lblTo.TabIndex = 82
            Me.lblTo.Text = "***To***"
            '
            'pnlToDetails
            '
            Me.pnlToDetails.Controls.Add(Me.lblToWicCategoryText)
            Me.pnlToDetails.Controls.Add(Me.lblToWicCategoryVal)
            Me.pnlToDetails.Controls.Add(Me.lblToResourceText)
            Me.pnlToDetails.Controls.Add(Me.lblToApptTimeText)
            Me.pnlToDetails.Controls.Add(Me.lblToApptDateText)
            Me.pnlToDetails.Controls.Add(Me.lblToClinicText)
            Me.pnlToDetails.Controls.Add(Me.lblToClinicVal)
            Me.pnlToDetails.Controls.Add(Me.lblToResourceVal)
            Me.pnlToDetails.Controls.Add(Me.lblToApptTimeVal)
            Me.pnlToDetails.Controls.Add(Me.lblToApptDateVal)
            Me.pnlToDetails.Dock = System.Windows.Forms.DockStyle.Top
            Me.pnlToDetails.Location = New System.Drawing.Point(0, 255)
            Me.pnlToDetails.Name = "pnlToDetails"
            Me.pnlToDetails.Size = New System.Drawing.Size(407, 120)
            Me.pnlToDetails.TabIndex = 73
            '
            'lblToWicCategoryText
            '
            Me.lblToWicCategoryText.Location = New System.Drawing.Point(28, 38)
            Me.lblToWicCategoryText.Name = "lblToWicCategoryText"
            Me.lblToWicCategoryText.Size = New System.Drawing.Size(80, 16)
            Me.lblToWicCategoryText.TabIndex = 90
            Me.lblToWicCategoryText.Text = "WIC Category"
            Me.lblToWicCategoryText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblToWicCategoryVal
            '
            Me.lblToWicCategoryVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblToWicCategoryVal.Location = New System.Drawing.Point(114, 38)
            Me.lblToWicCategoryVal.Name = "lblToWicCategoryVal"
            Me.lblToWicCategoryVal.Size = New System.Drawing.Size(240, 16)
            Me.lblToWicCategoryVal.TabIndex = 91
            Me.lblToWicCategoryVal.Text = "Child"
            Me.lblToWicCategoryVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblToResourceText
            '
            Me.lblToResourceText.Location = New System.Drawing.Point(28, 98)
            Me.lblToResourceText.Name = "lblToResourceText"
            Me.lblToResourceText.Size = New System.Drawing.Size(80, 16)
            Me.lblToResourceText.TabIndex = 88
            Me.lblToResourceText.Text = "Resource"
            Me.lblToResourceText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblToApptTimeText
            '
            Me.lblToApptTimeText.Location = New System.Drawing.Point(28, 78)
            Me.lblToApptTimeText.Name = "lblToApptTimeText"
            Me.lblToApptTimeText.Size = New System.Drawing.Size(80, 16)
            Me.lblToApptTimeText.TabIndex = 86
            Me.lblToApptTimeText.Text = "Time"
            Me.lblToApptTimeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblToApptDateText
            '
            Me.lblToApptDateText.Location = New System.Drawing.Point(28, 58)
            Me.lblToApptDateText.Name = "lblToApptDateText"
            Me.lblToApptDateText.Size = New System.Drawing.Size(80, 16)
            Me.lblToApptDateText.TabIndex = 84
            Me.lblToApptDateText.Text = "Date"
            Me.lblToApptDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblToClinicText
            '
            Me.lblToClinicText.Location = New System.Drawing.Point(28, 10)
            Me.lblToClinicText.Name = "lblToClinicText"
            Me.lblToClinicText.Size = New System.Drawing.Size(80, 14)
            Me.lblToClinicText.TabIndex = 82
            Me.lblToClinicText.Text = "Clinic"
            Me.lblToClinicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblToClinicVal
            '
            Me.lblToClinicVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblToClinicVal.Location = New System.Drawing.Point(114, 10)
            Me.lblToClinicVal.Name = "lblToClinicVal"
            Me.lblToClinicVal.Size = New System.Drawing.Size(280, 26)
            Me.lblToClinicVal.TabIndex = 83
            Me.lblToClinicVal.Text = "Sample Site 2"
            '
            'lblToResourceVal
            '
            Me.lblToResourceVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblToResourceVal.Location = New System.Drawing.Point(114, 100)
            Me.lblToResourceVal.Name = "lblToResourceVal"
            Me.lblToResourceVal.Size = New System.Drawing.Size(136, 16)
            Me.lblToResourceVal.TabIndex = 89
            Me.lblToResourceVal.Text = "Clinic Staff"
            '
            'lblToApptTimeVal
            '
            Me.lblToApptTimeVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblToApptTimeVal.Location = New System.Drawing.Point(114, 78)
            Me.lblToApptTimeVal.Name = "lblToApptTimeVal"
            Me.lblToApptTimeVal.Size = New System.Drawing.Size(144, 16)
            Me.lblToApptTimeVal.TabIndex = 87
            Me.lblToApptTimeVal.Text = "8:00AM - 8:20AM"
            Me.lblToApptTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblToApptDateVal
            '
            Me.lblToApptDateVal.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblToApptDateVal.Location = New System.Drawing.Point(114, 58)
            Me.lblToApptDateVal.Name = "lblToApptDateVal"
            Me.lblToApptDateVal.Size = New System.Drawing.Size(100, 16)
            Me.lblToApptDateVal.TabIndex = 85
            Me.lblToApptDateVal.Text = "09/16/2003"
            Me.lblToApptDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'pnlBottom
            '
            Me.pnlBottom.Controls.Add(Me.btnCancel)
            Me.pnlBottom.Controls.Add(Me.btnOK)
            Me.pnlBottom.Controls.Add(Me.grpApptNotice)
            Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Top
            Me.pnlBottom.Location = New System.Drawing.Point(0, 375)
            Me.pnlBottom.Name = "pnlBottom"
            Me.pnlBottom.Size = New System.Drawing.Size(407, 122)
            Me.pnlBottom.TabIndex = 74
            '
            'btnCancel
            '
            Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnCancel.Location = New System.Drawing.Point(315, 94)
            Me.btnCancel.Name = "btnCancel"
            Me.btnCancel.Size = New System.Drawing.Size(80, 23)
            Me.btnCancel.TabIndex = 89
            Me.btnCancel.Text = "Cancel"
            '
            'btnOK
            '
            Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnOK.Location = New System.Drawing.Point(227, 94)
            Me.btnOK.Name = "btnOK"
            Me.btnOK.Size = New System.Drawing.Size(75, 23)
            Me.btnOK.TabIndex = 88
            Me.btnOK.Text = "OK"
            '
            'grpApptNotice
            '
            Me.grpApptNotice.Controls.Add(Me.chkGenOfficialNotice)
            Me.grpApptNotice.Controls.Add(Me.radLater)
            Me.grpApptNotice.Controls.Add(Me.radNow)
            Me.grpApptNotice.Controls.Add(Me.chkGenApptNotice)
            Me.grpApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.grpApptNotice.Location = New System.Drawing.Point(14, 8)
            Me.grpApptNotice.Name = "grpApptNotice"
            Me.grpApptNotice.Size = New System.Drawing.Size(381, 74)
            Me.grpApptNotice.TabIndex = 87
            Me.grpApptNotice.TabStop = False
            Me.grpApptNotice.Text = "Notices"
            '
            'chkGenOfficialNotice
            '
            Me.chkGenOfficialNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.chkGenOfficialNotice.Location = New System.Drawing.Point(8, 48)
            Me.chkGenOfficialNotice.Name = "chkGenOfficialNotice"
            Me.chkGenOfficialNotice.Size = New System.Drawing.Size(178, 16)
            Me.chkGenOfficialNotice.TabIndex = 3
            Me.chkGenOfficialNotice.Text = "Generate Official Notice"
            '
            'radLater
            '
            Me.radLater.Enabled = False
            Me.radLater.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.radLater.Location = New System.Drawing.Point(293, 25)
            Me.radLater.Name = "radLater"
            Me.radLater.Size = New System.Drawing.Size(58, 16)
            Me.radLater.TabIndex = 2
            Me.radLater.Text = "Later"
            '
            'radNow
            '
            Me.radNow.Checked = True
            Me.radNow.Enabled = False
            Me.radNow.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.radNow.Location = New System.Drawing.Point(189, 25)
            Me.radNow.Name = "radNow"
            Me.radNow.Size = New System.Drawing.Size(92, 16)
            Me.radNow.TabIndex = 1
            Me.radNow.TabStop = True
            Me.radNow.Text = "Now"
            '
            'chkGenApptNotice
            '
            Me.chkGenApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.chkGenApptNotice.Location = New System.Drawing.Point(8, 24)
            Me.chkGenApptNotice.Name = "chkGenApptNotice"
            Me.chkGenApptNotice.Size = New System.Drawing.Size(178, 16)
            Me.chkGenApptNotice.TabIndex = 0
            Me.chkGenApptNotice.Text = "Generate Appointment Notice"
            '
            'frmConfirmAppointment
            '
            Me.AcceptButton = Me.btnOK
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.btnCancel
            Me.ClientSize = New System.Drawing.Size(407, 498)
            Me.Controls.Add(Me.pnlBottom)
            Me.Controls.Add(Me.pnlToDetails)
            Me.Controls.Add(Me.pnlTo)
            Me.Controls.Add(Me.pnlFromDetails)
            Me.Controls.Add(Me.pnlTop)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmConfirmAppointment"
            Me.HelpProvider1.SetShowHelp(Me, True)
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Confirm Appointment Selection"
            Me.pnlTop.ResumeLayout(False)
            Me.pnlFromDetails.ResumeLayout(False)
            Me.pnlTo.ResumeLayout(False)
            Me.pnlToDetails.ResumeLayout(False)
            Me.pnlBottom.ResumeLayout(False)
            Me.grpApptNotice.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

#End Region

    End Class
End Namespace
