Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleGroupClass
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

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuSchedule As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangeDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangeMember As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuScheduleEnrollment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboMember As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents dgAppointments As WIC.Windows.Common.DataGrid
    Friend WithEvents btnPrevSchClass As System.Windows.Forms.Button
    Friend WithEvents grpMemberInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents grpOrigEnrollmentInfo As WIC.Windows.Common.GroupBox
    Friend WithEvents grpScheduledClass As WIC.Windows.Common.GroupBox
    Friend WithEvents lblOrigLanguageVal As System.Windows.Forms.Label
    Friend WithEvents lblOrigLanguageText As System.Windows.Forms.Label
    Friend WithEvents lblOrigResourceVal As System.Windows.Forms.Label
    Friend WithEvents lblOrigTimeVal As System.Windows.Forms.Label
    Friend WithEvents lblOrigDateVal As System.Windows.Forms.Label
    Friend WithEvents lblOrigResourceText As System.Windows.Forms.Label
    Friend WithEvents lblOrigTimeText As System.Windows.Forms.Label
    Friend WithEvents lblOrigDateText As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblMember As System.Windows.Forms.Label
    Friend WithEvents lblOrigTopicVal As System.Windows.Forms.Label
    Friend WithEvents lblOrigTopicText As System.Windows.Forms.Label
    Friend WithEvents lblOrigClinicValue As System.Windows.Forms.Label
    Friend WithEvents lblOrigClinicText As System.Windows.Forms.Label
    Friend WithEvents mnuChangeClinic As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefreshClassGrid As System.Windows.Forms.MenuItem
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblEducationFrequencyValue As System.Windows.Forms.Label
    Friend WithEvents lblIssuanceFrequencyValue As System.Windows.Forms.Label
    Friend WithEvents lblIssuanceFrequencyText As System.Windows.Forms.Label
    Friend WithEvents lblEducationFrequencyText As System.Windows.Forms.Label
    Friend WithEvents lblEducationMethodText As System.Windows.Forms.Label
    Friend WithEvents lblEducationMethodValue As System.Windows.Forms.Label
    Friend WithEvents uciUltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents uclUltraCalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents umvGroupClass As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As New Infragistics.Win.Appearance
        Dim Appearance2 As New Infragistics.Win.Appearance
        Dim Appearance3 As New Infragistics.Win.Appearance
        Dim Appearance4 As New Infragistics.Win.Appearance
        Me.btnNotes = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuSchedule = New System.Windows.Forms.MenuItem
        Me.mnuChangeClinic = New System.Windows.Forms.MenuItem
        Me.mnuChangeDate = New System.Windows.Forms.MenuItem
        Me.mnuChangeMember = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuRefreshClassGrid = New System.Windows.Forms.MenuItem
        Me.mnuScheduleEnrollment = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.grpMemberInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblEducationFrequencyValue = New System.Windows.Forms.Label
        Me.lblEducationMethodValue = New System.Windows.Forms.Label
        Me.lblIssuanceFrequencyValue = New System.Windows.Forms.Label
        Me.lblIssuanceFrequencyText = New System.Windows.Forms.Label
        Me.lblEducationFrequencyText = New System.Windows.Forms.Label
        Me.lblEducationMethodText = New System.Windows.Forms.Label
        Me.lblMember = New System.Windows.Forms.Label
        Me.cboMember = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.dgAppointments = New WIC.Windows.Common.DataGrid
        Me.btnPrevSchClass = New System.Windows.Forms.Button
        Me.grpOrigEnrollmentInfo = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblOrigTopicVal = New System.Windows.Forms.Label
        Me.lblOrigLanguageVal = New System.Windows.Forms.Label
        Me.lblOrigTopicText = New System.Windows.Forms.Label
        Me.lblOrigLanguageText = New System.Windows.Forms.Label
        Me.lblOrigResourceVal = New System.Windows.Forms.Label
        Me.lblOrigTimeVal = New System.Windows.Forms.Label
        Me.lblOrigDateVal = New System.Windows.Forms.Label
        Me.lblOrigClinicValue = New System.Windows.Forms.Label
        Me.lblOrigResourceText = New System.Windows.Forms.Label
        Me.lblOrigTimeText = New System.Windows.Forms.Label
        Me.lblOrigDateText = New System.Windows.Forms.Label
        Me.lblOrigClinicText = New System.Windows.Forms.Label
        Me.grpScheduledClass = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uciUltraCalendarInfo = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclUltraCalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.umvGroupClass = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpMemberInfo.SuspendLayout()
        CType(Me.dgAppointments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrigEnrollmentInfo.SuspendLayout()
        Me.grpScheduledClass.SuspendLayout()
        CType(Me.umvGroupClass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNotes
        '
        Me.btnNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNotes.Location = New System.Drawing.Point(172, 148)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(56, 23)
        Me.btnNotes.TabIndex = 9
        Me.btnNotes.Text = "&Notes"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSchedule})
        '
        'mnuSchedule
        '
        Me.mnuSchedule.Index = 0
        Me.mnuSchedule.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuChangeClinic, Me.mnuChangeDate, Me.mnuChangeMember, Me.MenuItem5, Me.mnuRefreshClassGrid, Me.mnuScheduleEnrollment, Me.mnuExit})
        Me.mnuSchedule.Text = "&Schedule"
        '
        'mnuChangeClinic
        '
        Me.mnuChangeClinic.Index = 0
        Me.mnuChangeClinic.Text = "Change C&linic"
        '
        'mnuChangeDate
        '
        Me.mnuChangeDate.Index = 1
        Me.mnuChangeDate.Text = "Change &Date"
        '
        'mnuChangeMember
        '
        Me.mnuChangeMember.Index = 2
        Me.mnuChangeMember.Text = "Change &Member"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuRefreshClassGrid
        '
        Me.mnuRefreshClassGrid.Index = 4
        Me.mnuRefreshClassGrid.Text = "&Refresh Class Grid"
        '
        'mnuScheduleEnrollment
        '
        Me.mnuScheduleEnrollment.Index = 5
        Me.mnuScheduleEnrollment.Text = "&Schedule Enrollment"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 6
        Me.mnuExit.Text = "E&xit"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(272, 5)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(56, 16)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(336, 1)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(96, 21)
        Me.cboMonth.TabIndex = 2
        '
        'cboYear
        '
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Location = New System.Drawing.Point(440, 1)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(56, 21)
        Me.cboYear.TabIndex = 3
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(277, 29)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(220, 21)
        Me.cboClinic.TabIndex = 5
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(233, 32)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(40, 16)
        Me.lblClinic.TabIndex = 4
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMemberInfo
        '
        Me.grpMemberInfo.Controls.Add(Me.lblEducationFrequencyValue)
        Me.grpMemberInfo.Controls.Add(Me.lblEducationMethodValue)
        Me.grpMemberInfo.Controls.Add(Me.lblIssuanceFrequencyValue)
        Me.grpMemberInfo.Controls.Add(Me.lblIssuanceFrequencyText)
        Me.grpMemberInfo.Controls.Add(Me.lblEducationFrequencyText)
        Me.grpMemberInfo.Controls.Add(Me.lblEducationMethodText)
        Me.grpMemberInfo.Controls.Add(Me.lblMember)
        Me.grpMemberInfo.Controls.Add(Me.cboMember)
        Me.grpMemberInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMemberInfo.Location = New System.Drawing.Point(532, 0)
        Me.grpMemberInfo.Name = "grpMemberInfo"
        Me.grpMemberInfo.Size = New System.Drawing.Size(252, 192)
        Me.grpMemberInfo.TabIndex = 7
        Me.grpMemberInfo.TabStop = False
        Me.grpMemberInfo.Text = "Member Information"
        '
        'lblEducationFrequencyValue
        '
        Me.lblEducationFrequencyValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEducationFrequencyValue.Location = New System.Drawing.Point(160, 112)
        Me.lblEducationFrequencyValue.Name = "lblEducationFrequencyValue"
        Me.lblEducationFrequencyValue.Size = New System.Drawing.Size(80, 16)
        Me.lblEducationFrequencyValue.TabIndex = 5
        Me.lblEducationFrequencyValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEducationMethodValue
        '
        Me.lblEducationMethodValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEducationMethodValue.Location = New System.Drawing.Point(160, 144)
        Me.lblEducationMethodValue.Name = "lblEducationMethodValue"
        Me.lblEducationMethodValue.Size = New System.Drawing.Size(80, 12)
        Me.lblEducationMethodValue.TabIndex = 7
        Me.lblEducationMethodValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuanceFrequencyValue
        '
        Me.lblIssuanceFrequencyValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIssuanceFrequencyValue.Location = New System.Drawing.Point(160, 88)
        Me.lblIssuanceFrequencyValue.Name = "lblIssuanceFrequencyValue"
        Me.lblIssuanceFrequencyValue.Size = New System.Drawing.Size(80, 12)
        Me.lblIssuanceFrequencyValue.TabIndex = 3
        Me.lblIssuanceFrequencyValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuanceFrequencyText
        '
        Me.lblIssuanceFrequencyText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIssuanceFrequencyText.Location = New System.Drawing.Point(40, 88)
        Me.lblIssuanceFrequencyText.Name = "lblIssuanceFrequencyText"
        Me.lblIssuanceFrequencyText.Size = New System.Drawing.Size(112, 14)
        Me.lblIssuanceFrequencyText.TabIndex = 2
        Me.lblIssuanceFrequencyText.Text = "Issuance Frequency"
        Me.lblIssuanceFrequencyText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEducationFrequencyText
        '
        Me.lblEducationFrequencyText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEducationFrequencyText.Location = New System.Drawing.Point(32, 112)
        Me.lblEducationFrequencyText.Name = "lblEducationFrequencyText"
        Me.lblEducationFrequencyText.Size = New System.Drawing.Size(120, 16)
        Me.lblEducationFrequencyText.TabIndex = 4
        Me.lblEducationFrequencyText.Text = "Education Frequency"
        Me.lblEducationFrequencyText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEducationMethodText
        '
        Me.lblEducationMethodText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEducationMethodText.Location = New System.Drawing.Point(40, 140)
        Me.lblEducationMethodText.Name = "lblEducationMethodText"
        Me.lblEducationMethodText.Size = New System.Drawing.Size(112, 20)
        Me.lblEducationMethodText.TabIndex = 6
        Me.lblEducationMethodText.Text = "Education Method"
        Me.lblEducationMethodText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMember
        '
        Me.lblMember.Location = New System.Drawing.Point(12, 28)
        Me.lblMember.Name = "lblMember"
        Me.lblMember.Size = New System.Drawing.Size(48, 16)
        Me.lblMember.TabIndex = 0
        Me.lblMember.Text = "Member"
        Me.lblMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMember
        '
        Me.cboMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMember.Location = New System.Drawing.Point(68, 24)
        Me.cboMember.Name = "cboMember"
        Me.cboMember.Size = New System.Drawing.Size(176, 21)
        Me.cboMember.TabIndex = 1
        Me.cboMember.Tag = "Member"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(711, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(628, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(545, 208)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(72, 23)
        Me.btnRefresh.TabIndex = 10
        Me.btnRefresh.Text = "&Refresh"
        '
        'dgAppointments
        '
        Me.dgAppointments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAppointments.CaptionBackColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgAppointments.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAppointments.CaptionText = "Scheduled Group Education Class Enrollment: Riverside Clinic - 09/16/2003"
        Me.dgAppointments.DataMember = ""
        Me.dgAppointments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAppointments.Location = New System.Drawing.Point(8, 16)
        Me.dgAppointments.Mode = WIC.Windows.Common.SelectionMode.Cell
        Me.dgAppointments.Name = "dgAppointments"
        Me.dgAppointments.Size = New System.Drawing.Size(760, 284)
        Me.dgAppointments.TabIndex = 13
        Me.dgAppointments.Tag = "Appointments"
        '
        'btnPrevSchClass
        '
        Me.btnPrevSchClass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevSchClass.Location = New System.Drawing.Point(44, 148)
        Me.btnPrevSchClass.Name = "btnPrevSchClass"
        Me.btnPrevSchClass.Size = New System.Drawing.Size(112, 23)
        Me.btnPrevSchClass.TabIndex = 8
        Me.btnPrevSchClass.Text = "&Previously Sch Class"
        '
        'grpOrigEnrollmentInfo
        '
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigTopicVal)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigLanguageVal)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigTopicText)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigLanguageText)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigResourceVal)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigTimeVal)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigDateVal)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigClinicValue)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigResourceText)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigTimeText)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigDateText)
        Me.grpOrigEnrollmentInfo.Controls.Add(Me.lblOrigClinicText)
        Me.grpOrigEnrollmentInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOrigEnrollmentInfo.Location = New System.Drawing.Point(238, 56)
        Me.grpOrigEnrollmentInfo.Name = "grpOrigEnrollmentInfo"
        Me.grpOrigEnrollmentInfo.Size = New System.Drawing.Size(280, 184)
        Me.grpOrigEnrollmentInfo.TabIndex = 6
        Me.grpOrigEnrollmentInfo.TabStop = False
        Me.grpOrigEnrollmentInfo.Text = "Original Enrollment Information"
        Me.grpOrigEnrollmentInfo.Visible = False
        '
        'lblOrigTopicVal
        '
        Me.lblOrigTopicVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOrigTopicVal.Location = New System.Drawing.Point(68, 44)
        Me.lblOrigTopicVal.Name = "lblOrigTopicVal"
        Me.lblOrigTopicVal.Size = New System.Drawing.Size(208, 16)
        Me.lblOrigTopicVal.TabIndex = 3
        Me.lblOrigTopicVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigLanguageVal
        '
        Me.lblOrigLanguageVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOrigLanguageVal.Location = New System.Drawing.Point(68, 156)
        Me.lblOrigLanguageVal.Name = "lblOrigLanguageVal"
        Me.lblOrigLanguageVal.Size = New System.Drawing.Size(208, 16)
        Me.lblOrigLanguageVal.TabIndex = 11
        Me.lblOrigLanguageVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigTopicText
        '
        Me.lblOrigTopicText.Location = New System.Drawing.Point(12, 44)
        Me.lblOrigTopicText.Name = "lblOrigTopicText"
        Me.lblOrigTopicText.Size = New System.Drawing.Size(48, 16)
        Me.lblOrigTopicText.TabIndex = 2
        Me.lblOrigTopicText.Text = "Topic"
        Me.lblOrigTopicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrigLanguageText
        '
        Me.lblOrigLanguageText.Location = New System.Drawing.Point(4, 156)
        Me.lblOrigLanguageText.Name = "lblOrigLanguageText"
        Me.lblOrigLanguageText.Size = New System.Drawing.Size(56, 20)
        Me.lblOrigLanguageText.TabIndex = 10
        Me.lblOrigLanguageText.Text = "Language"
        Me.lblOrigLanguageText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrigResourceVal
        '
        Me.lblOrigResourceVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOrigResourceVal.Location = New System.Drawing.Point(68, 116)
        Me.lblOrigResourceVal.Name = "lblOrigResourceVal"
        Me.lblOrigResourceVal.Size = New System.Drawing.Size(208, 32)
        Me.lblOrigResourceVal.TabIndex = 9
        Me.lblOrigResourceVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigTimeVal
        '
        Me.lblOrigTimeVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOrigTimeVal.Location = New System.Drawing.Point(66, 92)
        Me.lblOrigTimeVal.Name = "lblOrigTimeVal"
        Me.lblOrigTimeVal.Size = New System.Drawing.Size(128, 16)
        Me.lblOrigTimeVal.TabIndex = 7
        Me.lblOrigTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigDateVal
        '
        Me.lblOrigDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOrigDateVal.Location = New System.Drawing.Point(68, 68)
        Me.lblOrigDateVal.Name = "lblOrigDateVal"
        Me.lblOrigDateVal.Size = New System.Drawing.Size(100, 16)
        Me.lblOrigDateVal.TabIndex = 5
        Me.lblOrigDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigClinicValue
        '
        Me.lblOrigClinicValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOrigClinicValue.Location = New System.Drawing.Point(68, 20)
        Me.lblOrigClinicValue.Name = "lblOrigClinicValue"
        Me.lblOrigClinicValue.Size = New System.Drawing.Size(208, 16)
        Me.lblOrigClinicValue.TabIndex = 1
        Me.lblOrigClinicValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigResourceText
        '
        Me.lblOrigResourceText.Location = New System.Drawing.Point(4, 116)
        Me.lblOrigResourceText.Name = "lblOrigResourceText"
        Me.lblOrigResourceText.Size = New System.Drawing.Size(56, 32)
        Me.lblOrigResourceText.TabIndex = 8
        Me.lblOrigResourceText.Text = "Resource"
        Me.lblOrigResourceText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrigTimeText
        '
        Me.lblOrigTimeText.Location = New System.Drawing.Point(12, 92)
        Me.lblOrigTimeText.Name = "lblOrigTimeText"
        Me.lblOrigTimeText.Size = New System.Drawing.Size(48, 16)
        Me.lblOrigTimeText.TabIndex = 6
        Me.lblOrigTimeText.Text = "Time"
        Me.lblOrigTimeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrigDateText
        '
        Me.lblOrigDateText.Location = New System.Drawing.Point(12, 68)
        Me.lblOrigDateText.Name = "lblOrigDateText"
        Me.lblOrigDateText.Size = New System.Drawing.Size(48, 16)
        Me.lblOrigDateText.TabIndex = 4
        Me.lblOrigDateText.Text = "Date"
        Me.lblOrigDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrigClinicText
        '
        Me.lblOrigClinicText.Location = New System.Drawing.Point(12, 20)
        Me.lblOrigClinicText.Name = "lblOrigClinicText"
        Me.lblOrigClinicText.Size = New System.Drawing.Size(48, 16)
        Me.lblOrigClinicText.TabIndex = 0
        Me.lblOrigClinicText.Text = "Clinic"
        Me.lblOrigClinicText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpScheduledClass
        '
        Me.grpScheduledClass.Controls.Add(Me.dgAppointments)
        Me.grpScheduledClass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduledClass.Location = New System.Drawing.Point(8, 264)
        Me.grpScheduledClass.Name = "grpScheduledClass"
        Me.grpScheduledClass.Size = New System.Drawing.Size(776, 308)
        Me.grpScheduledClass.TabIndex = 14
        Me.grpScheduledClass.TabStop = False
        '
        'uciUltraCalendarInfo
        '
        Me.uciUltraCalendarInfo.DataBindingsForAppointments.BindingContextControl = Me
        Me.uciUltraCalendarInfo.DataBindingsForOwners.BindingContextControl = Me
        '
        'uclUltraCalendarLook
        '
        Appearance1.BackColor = System.Drawing.Color.Gray
        Me.uclUltraCalendarLook.DayAppearance = Appearance1
        Appearance2.ForeColor = System.Drawing.Color.Gray
        Me.uclUltraCalendarLook.DayOfWeekHeaderAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.Green
        Me.uclUltraCalendarLook.TodayAppearance = Appearance3
        Appearance4.ForeColor = System.Drawing.Color.Gainsboro
        Me.uclUltraCalendarLook.TrailingDayAppearance = Appearance4
        '
        'umvGroupClass
        '
        Me.umvGroupClass.AllowMonthPopup = False
        Me.umvGroupClass.BackColor = System.Drawing.SystemColors.Window
        Me.umvGroupClass.BorderStyleCalendar = Infragistics.Win.UIElementBorderStyle.Inset
        Me.umvGroupClass.CalendarInfo = Me.uciUltraCalendarInfo
        Me.umvGroupClass.CalendarLook = Me.uclUltraCalendarLook
        Me.umvGroupClass.DayOfWeekCaptionStyle = Infragistics.Win.UltraWinSchedule.DayOfWeekCaptionStyle.Outlook
        Me.umvGroupClass.Location = New System.Drawing.Point(0, 0)
        Me.umvGroupClass.Name = "umvGroupClass"
        Me.umvGroupClass.Size = New System.Drawing.Size(230, 130)
        Me.umvGroupClass.TabIndex = 17
        '
        'frmScheduleGroupClass
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(792, 579)
        Me.Controls.Add(Me.umvGroupClass)
        Me.Controls.Add(Me.grpScheduledClass)
        Me.Controls.Add(Me.grpOrigEnrollmentInfo)
        Me.Controls.Add(Me.btnPrevSchClass)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpMemberInfo)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.btnNotes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmScheduleGroupClass"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schedule Group Eduation Class For Household (12830480)"
        Me.grpMemberInfo.ResumeLayout(False)
        CType(Me.dgAppointments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrigEnrollmentInfo.ResumeLayout(False)
        Me.grpScheduledClass.ResumeLayout(False)
        CType(Me.umvGroupClass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
