Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmClassEnrollment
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

    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents lblConfirmMsg As System.Windows.Forms.Label
    Friend WithEvents lblFromLanguageText As System.Windows.Forms.Label
    Friend WithEvents lblFromTopicText As System.Windows.Forms.Label
    Friend WithEvents lblFromResourceText As System.Windows.Forms.Label
    Friend WithEvents lblFromApptTimeText As System.Windows.Forms.Label
    Friend WithEvents lblFromApptDateText As System.Windows.Forms.Label
    Friend WithEvents lblFromClinicText As System.Windows.Forms.Label
    Friend WithEvents lblFromLanguageVal As System.Windows.Forms.Label
    Friend WithEvents lblFromApptDateVal As System.Windows.Forms.Label
    Friend WithEvents lblFromTopicVal As System.Windows.Forms.Label
    Friend WithEvents lblFromClinicVal As System.Windows.Forms.Label
    Friend WithEvents lblFromResourceVal As System.Windows.Forms.Label
    Friend WithEvents lblFromApptTimeVal As System.Windows.Forms.Label
    Friend WithEvents lblLanguageText As System.Windows.Forms.Label
    Friend WithEvents lblTopicText As System.Windows.Forms.Label
    Friend WithEvents lblResourceText As System.Windows.Forms.Label
    Friend WithEvents lblApptTimeText As System.Windows.Forms.Label
    Friend WithEvents lblApptDateText As System.Windows.Forms.Label
    Friend WithEvents lblClinicText As System.Windows.Forms.Label
    Friend WithEvents lblLanguageVal As System.Windows.Forms.Label
    Friend WithEvents lblApptDateVal As System.Windows.Forms.Label
    Friend WithEvents lblTopicVal As System.Windows.Forms.Label
    Friend WithEvents lblClinicVal As System.Windows.Forms.Label
    Friend WithEvents lblResourceVal As System.Windows.Forms.Label
    Friend WithEvents lblApptTimeVal As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpApptNotice As System.Windows.Forms.GroupBox
    Friend WithEvents radLater As System.Windows.Forms.RadioButton
    Friend WithEvents radNow As System.Windows.Forms.RadioButton
    Friend WithEvents chkGenApptNotice As System.Windows.Forms.CheckBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents pnlToDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlTo As System.Windows.Forms.Panel
    Friend WithEvents pnlFromDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlFrom As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lblParticipantText As System.Windows.Forms.Label
    Friend WithEvents lblParticipantVal As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfirmClassEnrollment))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblConfirmMsg = New System.Windows.Forms.Label
        Me.pnlToDetails = New System.Windows.Forms.Panel
        Me.lblLanguageText = New System.Windows.Forms.Label
        Me.lblTopicText = New System.Windows.Forms.Label
        Me.lblResourceText = New System.Windows.Forms.Label
        Me.lblApptTimeText = New System.Windows.Forms.Label
        Me.lblApptDateText = New System.Windows.Forms.Label
        Me.lblClinicText = New System.Windows.Forms.Label
        Me.lblLanguageVal = New System.Windows.Forms.Label
        Me.lblApptDateVal = New System.Windows.Forms.Label
        Me.lblTopicVal = New System.Windows.Forms.Label
        Me.lblClinicVal = New System.Windows.Forms.Label
        Me.lblResourceVal = New System.Windows.Forms.Label
        Me.lblApptTimeVal = New System.Windows.Forms.Label
        Me.pnlTo = New System.Windows.Forms.Panel
        Me.lblTo = New System.Windows.Forms.Label
        Me.pnlFromDetails = New System.Windows.Forms.Panel
        Me.lblFromLanguageText = New System.Windows.Forms.Label
        Me.lblFromTopicText = New System.Windows.Forms.Label
        Me.lblFromResourceText = New System.Windows.Forms.Label
        Me.lblFromApptTimeText = New System.Windows.Forms.Label
        Me.lblFromApptDateText = New System.Windows.Forms.Label
        Me.lblFromClinicText = New System.Windows.Forms.Label
        Me.lblFromLanguageVal = New System.Windows.Forms.Label
        Me.lblFromApptDateVal = New System.Windows.Forms.Label
        Me.lblFromTopicVal = New System.Windows.Forms.Label
        Me.lblFromClinicVal = New System.Windows.Forms.Label
        Me.lblFromResourceVal = New System.Windows.Forms.Label
        Me.lblFromApptTimeVal = New System.Windows.Forms.Label
        Me.pnlFrom = New System.Windows.Forms.Panel
        Me.lblParticipantText = New System.Windows.Forms.Label
        Me.lblParticipantVal = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpApptNotice = New System.Windows.Forms.GroupBox
        Me.radLater = New System.Windows.Forms.RadioButton
        Me.radNow = New System.Windows.Forms.RadioButton
        Me.chkGenApptNotice = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlTop.SuspendLayout()
        Me.pnlToDetails.SuspendLayout()
        Me.pnlTo.SuspendLayout()
        Me.pnlFromDetails.SuspendLayout()
        Me.pnlFrom.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.grpApptNotice.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblQuestion)
        Me.pnlTop.Controls.Add(Me.lblConfirmMsg)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(394, 44)
        Me.pnlTop.TabIndex = 71
        '
        'lblQuestion
        '
        Me.lblQuestion.Image = CType(resources.GetObject("lblQuestion.Image"), System.Drawing.Image)
        Me.lblQuestion.Location = New System.Drawing.Point(8, 12)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(28, 20)
        Me.lblQuestion.TabIndex = 46
        '
        'lblConfirmMsg
        '
        Me.lblConfirmMsg.Location = New System.Drawing.Point(36, 12)
        Me.lblConfirmMsg.Name = "lblConfirmMsg"
        Me.lblConfirmMsg.Size = New System.Drawing.Size(352, 26)
        Me.lblConfirmMsg.TabIndex = 45
        Me.lblConfirmMsg.Text = "Do you wish to reschedule the following enrollment?"
        '
        'pnlToDetails
        '
        Me.pnlToDetails.Controls.Add(Me.lblLanguageText)
        Me.pnlToDetails.Controls.Add(Me.lblTopicText)
        Me.pnlToDetails.Controls.Add(Me.lblResourceText)
        Me.pnlToDetails.Controls.Add(Me.lblApptTimeText)
        Me.pnlToDetails.Controls.Add(Me.lblApptDateText)
        Me.pnlToDetails.Controls.Add(Me.lblClinicText)
        Me.pnlToDetails.Controls.Add(Me.lblLanguageVal)
        Me.pnlToDetails.Controls.Add(Me.lblApptDateVal)
        Me.pnlToDetails.Controls.Add(Me.lblTopicVal)
        Me.pnlToDetails.Controls.Add(Me.lblClinicVal)
        Me.pnlToDetails.Controls.Add(Me.lblResourceVal)
        Me.pnlToDetails.Controls.Add(Me.lblApptTimeVal)
        Me.pnlToDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToDetails.Location = New System.Drawing.Point(0, 265)
        Me.pnlToDetails.Name = "pnlToDetails"
        Me.pnlToDetails.Size = New System.Drawing.Size(394, 141)
        Me.pnlToDetails.TabIndex = 72
        '
        'lblLanguageText
        '
        Me.lblLanguageText.Location = New System.Drawing.Point(44, 116)
        Me.lblLanguageText.Name = "lblLanguageText"
        Me.lblLanguageText.Size = New System.Drawing.Size(60, 16)
        Me.lblLanguageText.TabIndex = 55
        Me.lblLanguageText.Text = "Language:"
        Me.lblLanguageText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTopicText
        '
        Me.lblTopicText.Location = New System.Drawing.Point(44, 36)
        Me.lblTopicText.Name = "lblTopicText"
        Me.lblTopicText.Size = New System.Drawing.Size(60, 16)
        Me.lblTopicText.TabIndex = 54
        Me.lblTopicText.Text = "Topic:"
        Me.lblTopicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResourceText
        '
        Me.lblResourceText.Location = New System.Drawing.Point(44, 96)
        Me.lblResourceText.Name = "lblResourceText"
        Me.lblResourceText.Size = New System.Drawing.Size(60, 16)
        Me.lblResourceText.TabIndex = 53
        Me.lblResourceText.Text = "Resource:"
        Me.lblResourceText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApptTimeText
        '
        Me.lblApptTimeText.Location = New System.Drawing.Point(44, 76)
        Me.lblApptTimeText.Name = "lblApptTimeText"
        Me.lblApptTimeText.Size = New System.Drawing.Size(60, 16)
        Me.lblApptTimeText.TabIndex = 52
        Me.lblApptTimeText.Text = "Time:"
        Me.lblApptTimeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApptDateText
        '
        Me.lblApptDateText.Location = New System.Drawing.Point(44, 56)
        Me.lblApptDateText.Name = "lblApptDateText"
        Me.lblApptDateText.Size = New System.Drawing.Size(60, 16)
        Me.lblApptDateText.TabIndex = 51
        Me.lblApptDateText.Text = "Date:"
        Me.lblApptDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClinicText
        '
        Me.lblClinicText.Location = New System.Drawing.Point(44, 10)
        Me.lblClinicText.Name = "lblClinicText"
        Me.lblClinicText.Size = New System.Drawing.Size(60, 16)
        Me.lblClinicText.TabIndex = 50
        Me.lblClinicText.Text = "Clinic:"
        Me.lblClinicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLanguageVal
        '
        Me.lblLanguageVal.Location = New System.Drawing.Point(108, 116)
        Me.lblLanguageVal.Name = "lblLanguageVal"
        Me.lblLanguageVal.Size = New System.Drawing.Size(136, 16)
        Me.lblLanguageVal.TabIndex = 49
        Me.lblLanguageVal.Text = "English"
        Me.lblLanguageVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApptDateVal
        '
        Me.lblApptDateVal.Location = New System.Drawing.Point(108, 56)
        Me.lblApptDateVal.Name = "lblApptDateVal"
        Me.lblApptDateVal.Size = New System.Drawing.Size(100, 16)
        Me.lblApptDateVal.TabIndex = 46
        Me.lblApptDateVal.Text = "09/23/2003"
        Me.lblApptDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTopicVal
        '
        Me.lblTopicVal.Location = New System.Drawing.Point(108, 36)
        Me.lblTopicVal.Name = "lblTopicVal"
        Me.lblTopicVal.Size = New System.Drawing.Size(280, 16)
        Me.lblTopicVal.TabIndex = 45
        Me.lblTopicVal.Text = "Consumer Awareness"
        Me.lblTopicVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClinicVal
        '
        Me.lblClinicVal.Location = New System.Drawing.Point(108, 5)
        Me.lblClinicVal.Name = "lblClinicVal"
        Me.lblClinicVal.Size = New System.Drawing.Size(280, 26)
        Me.lblClinicVal.TabIndex = 44
        Me.lblClinicVal.Text = "Lakeside District Nutrition Office"
        Me.lblClinicVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResourceVal
        '
        Me.lblResourceVal.Location = New System.Drawing.Point(108, 96)
        Me.lblResourceVal.Name = "lblResourceVal"
        Me.lblResourceVal.Size = New System.Drawing.Size(264, 16)
        Me.lblResourceVal.TabIndex = 48
        Me.lblResourceVal.Text = "Clinic Staff"
        Me.lblResourceVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApptTimeVal
        '
        Me.lblApptTimeVal.Location = New System.Drawing.Point(108, 76)
        Me.lblApptTimeVal.Name = "lblApptTimeVal"
        Me.lblApptTimeVal.Size = New System.Drawing.Size(144, 16)
        Me.lblApptTimeVal.TabIndex = 47
        Me.lblApptTimeVal.Text = "9:45AM - 10:15AM"
        Me.lblApptTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTo
        '
        Me.pnlTo.Controls.Add(Me.lblTo)
        Me.pnlTo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTo.Location = New System.Drawing.Point(0, 237)
        Me.pnlTo.Name = "pnlTo"
        Me.pnlTo.Size = New System.Drawing.Size(394, 28)
        Me.pnlTo.TabIndex = 73
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(44, 8)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(60, 16)
        Me.lblTo.TabIndex = 10
        Me.lblTo.Text = "***TO***"
        '
        'pnlFromDetails
        '
        Me.pnlFromDetails.Controls.Add(Me.lblFromLanguageText)
        Me.pnlFromDetails.Controls.Add(Me.lblFromTopicText)
        Me.pnlFromDetails.Controls.Add(Me.lblFromResourceText)
        Me.pnlFromDetails.Controls.Add(Me.lblFromApptTimeText)
        Me.pnlFromDetails.Controls.Add(Me.lblFromApptDateText)
        Me.pnlFromDetails.Controls.Add(Me.lblFromClinicText)
        Me.pnlFromDetails.Controls.Add(Me.lblFromLanguageVal)
        Me.pnlFromDetails.Controls.Add(Me.lblFromApptDateVal)
        Me.pnlFromDetails.Controls.Add(Me.lblFromTopicVal)
        Me.pnlFromDetails.Controls.Add(Me.lblFromClinicVal)
        Me.pnlFromDetails.Controls.Add(Me.lblFromResourceVal)
        Me.pnlFromDetails.Controls.Add(Me.lblFromApptTimeVal)
        Me.pnlFromDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFromDetails.Location = New System.Drawing.Point(0, 96)
        Me.pnlFromDetails.Name = "pnlFromDetails"
        Me.pnlFromDetails.Size = New System.Drawing.Size(394, 141)
        Me.pnlFromDetails.TabIndex = 74
        '
        'lblFromLanguageText
        '
        Me.lblFromLanguageText.Location = New System.Drawing.Point(44, 114)
        Me.lblFromLanguageText.Name = "lblFromLanguageText"
        Me.lblFromLanguageText.Size = New System.Drawing.Size(60, 16)
        Me.lblFromLanguageText.TabIndex = 43
        Me.lblFromLanguageText.Text = "Language:"
        Me.lblFromLanguageText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromTopicText
        '
        Me.lblFromTopicText.Location = New System.Drawing.Point(44, 36)
        Me.lblFromTopicText.Name = "lblFromTopicText"
        Me.lblFromTopicText.Size = New System.Drawing.Size(60, 16)
        Me.lblFromTopicText.TabIndex = 42
        Me.lblFromTopicText.Text = "Topic:"
        Me.lblFromTopicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromResourceText
        '
        Me.lblFromResourceText.Location = New System.Drawing.Point(44, 96)
        Me.lblFromResourceText.Name = "lblFromResourceText"
        Me.lblFromResourceText.Size = New System.Drawing.Size(60, 16)
        Me.lblFromResourceText.TabIndex = 41
        Me.lblFromResourceText.Text = "Resource:"
        Me.lblFromResourceText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromApptTimeText
        '
        Me.lblFromApptTimeText.Location = New System.Drawing.Point(44, 76)
        Me.lblFromApptTimeText.Name = "lblFromApptTimeText"
        Me.lblFromApptTimeText.Size = New System.Drawing.Size(60, 16)
        Me.lblFromApptTimeText.TabIndex = 40
        Me.lblFromApptTimeText.Text = "Time:"
        Me.lblFromApptTimeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromApptDateText
        '
        Me.lblFromApptDateText.Location = New System.Drawing.Point(44, 56)
        Me.lblFromApptDateText.Name = "lblFromApptDateText"
        Me.lblFromApptDateText.Size = New System.Drawing.Size(60, 16)
        Me.lblFromApptDateText.TabIndex = 39
        Me.lblFromApptDateText.Text = "Date:"
        Me.lblFromApptDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromClinicText
        '
        Me.lblFromClinicText.Location = New System.Drawing.Point(44, 10)
        Me.lblFromClinicText.Name = "lblFromClinicText"
        Me.lblFromClinicText.Size = New System.Drawing.Size(60, 16)
        Me.lblFromClinicText.TabIndex = 38
        Me.lblFromClinicText.Text = "Clinic:"
        Me.lblFromClinicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromLanguageVal
        '
        Me.lblFromLanguageVal.Location = New System.Drawing.Point(108, 116)
        Me.lblFromLanguageVal.Name = "lblFromLanguageVal"
        Me.lblFromLanguageVal.Size = New System.Drawing.Size(136, 16)
        Me.lblFromLanguageVal.TabIndex = 37
        Me.lblFromLanguageVal.Text = "English"
        Me.lblFromLanguageVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFromApptDateVal
        '
        Me.lblFromApptDateVal.Location = New System.Drawing.Point(108, 56)
        Me.lblFromApptDateVal.Name = "lblFromApptDateVal"
        Me.lblFromApptDateVal.Size = New System.Drawing.Size(100, 16)
        Me.lblFromApptDateVal.TabIndex = 34
        Me.lblFromApptDateVal.Text = "09/23/2003"
        Me.lblFromApptDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFromTopicVal
        '
        Me.lblFromTopicVal.Location = New System.Drawing.Point(108, 36)
        Me.lblFromTopicVal.Name = "lblFromTopicVal"
        Me.lblFromTopicVal.Size = New System.Drawing.Size(280, 16)
        Me.lblFromTopicVal.TabIndex = 33
        Me.lblFromTopicVal.Text = "Consumer Awareness"
        Me.lblFromTopicVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFromClinicVal
        '
        Me.lblFromClinicVal.Location = New System.Drawing.Point(108, 6)
        Me.lblFromClinicVal.Name = "lblFromClinicVal"
        Me.lblFromClinicVal.Size = New System.Drawing.Size(280, 26)
        Me.lblFromClinicVal.TabIndex = 32
        Me.lblFromClinicVal.Text = "Site 7-Maple Valley Health Center"
        Me.lblFromClinicVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFromResourceVal
        '
        Me.lblFromResourceVal.Location = New System.Drawing.Point(108, 96)
        Me.lblFromResourceVal.Name = "lblFromResourceVal"
        Me.lblFromResourceVal.Size = New System.Drawing.Size(264, 16)
        Me.lblFromResourceVal.TabIndex = 36
        Me.lblFromResourceVal.Text = "Clinic Staff"
        Me.lblFromResourceVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFromApptTimeVal
        '
        Me.lblFromApptTimeVal.Location = New System.Drawing.Point(108, 76)
        Me.lblFromApptTimeVal.Name = "lblFromApptTimeVal"
        Me.lblFromApptTimeVal.Size = New System.Drawing.Size(144, 16)
        Me.lblFromApptTimeVal.TabIndex = 35
        Me.lblFromApptTimeVal.Text = "10:00AM - 10:20AM"
        Me.lblFromApptTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlFrom
        '
        Me.pnlFrom.Controls.Add(Me.lblParticipantText)
        Me.pnlFrom.Controls.Add(Me.lblParticipantVal)
        Me.pnlFrom.Controls.Add(Me.lblFrom)
        Me.pnlFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFrom.Location = New System.Drawing.Point(0, 44)
        Me.pnlFrom.Name = "pnlFrom"
        Me.pnlFrom.Size = New System.Drawing.Size(394, 52)
        Me.pnlFrom.TabIndex = 75
        '
        'lblParticipantText
        '
        Me.lblParticipantText.Location = New System.Drawing.Point(40, 6)
        Me.lblParticipantText.Name = "lblParticipantText"
        Me.lblParticipantText.Size = New System.Drawing.Size(64, 16)
        Me.lblParticipantText.TabIndex = 22
        Me.lblParticipantText.Text = "Participant:"
        Me.lblParticipantText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParticipantVal
        '
        Me.lblParticipantVal.Location = New System.Drawing.Point(108, 6)
        Me.lblParticipantVal.Name = "lblParticipantVal"
        Me.lblParticipantVal.Size = New System.Drawing.Size(280, 16)
        Me.lblParticipantVal.TabIndex = 20
        Me.lblParticipantVal.Text = "Doe, Jane A"
        Me.lblParticipantVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(44, 31)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(60, 16)
        Me.lblFrom.TabIndex = 21
        Me.lblFrom.Text = "***From***"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Controls.Add(Me.grpApptNotice)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBottom.Location = New System.Drawing.Point(0, 406)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(394, 119)
        Me.pnlBottom.TabIndex = 76
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(217, 87)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(305, 87)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        '
        'grpApptNotice
        '
        Me.grpApptNotice.Controls.Add(Me.radLater)
        Me.grpApptNotice.Controls.Add(Me.radNow)
        Me.grpApptNotice.Controls.Add(Me.chkGenApptNotice)
        Me.grpApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpApptNotice.Location = New System.Drawing.Point(9, 4)
        Me.grpApptNotice.Name = "grpApptNotice"
        Me.grpApptNotice.Size = New System.Drawing.Size(376, 76)
        Me.grpApptNotice.TabIndex = 19
        Me.grpApptNotice.TabStop = False
        Me.grpApptNotice.Text = "Appointment Notice"
        '
        'radLater
        '
        Me.radLater.Enabled = False
        Me.radLater.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radLater.Location = New System.Drawing.Point(136, 48)
        Me.radLater.Name = "radLater"
        Me.radLater.Size = New System.Drawing.Size(104, 16)
        Me.radLater.TabIndex = 2
        Me.radLater.Text = "Later"
        '
        'radNow
        '
        Me.radNow.Checked = True
        Me.radNow.Enabled = False
        Me.radNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radNow.Location = New System.Drawing.Point(32, 48)
        Me.radNow.Name = "radNow"
        Me.radNow.Size = New System.Drawing.Size(88, 16)
        Me.radNow.TabIndex = 1
        Me.radNow.TabStop = True
        Me.radNow.Text = "Now"
        '
        'chkGenApptNotice
        '
        Me.chkGenApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGenApptNotice.Location = New System.Drawing.Point(8, 24)
        Me.chkGenApptNotice.Name = "chkGenApptNotice"
        Me.chkGenApptNotice.Size = New System.Drawing.Size(208, 16)
        Me.chkGenApptNotice.TabIndex = 0
        Me.chkGenApptNotice.Text = "Generate Appointment Notice"
        '
        'frmConfirmClassEnrollment
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 520)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlToDetails)
        Me.Controls.Add(Me.pnlTo)
        Me.Controls.Add(Me.pnlFromDetails)
        Me.Controls.Add(Me.pnlFrom)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfirmClassEnrollment"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confirm Class Rescheduling"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlToDetails.ResumeLayout(False)
        Me.pnlTo.ResumeLayout(False)
        Me.pnlFromDetails.ResumeLayout(False)
        Me.pnlFrom.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.grpApptNotice.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
