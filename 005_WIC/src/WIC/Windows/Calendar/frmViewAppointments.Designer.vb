Namespace WIC.Windows.Calendar
Partial Class frmViewAppointments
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

    Friend WithEvents mnuAppts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintSchedule As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintApptNotice As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRescheduleAppt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConfirm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMarkedAsKept As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeleteAppt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.mmnuAppointments = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuAppts = New System.Windows.Forms.MenuItem
        Me.mnuPrintSchedule = New System.Windows.Forms.MenuItem
        Me.mnuPrintApptNotice = New System.Windows.Forms.MenuItem
        Me.mnuRescheduleAppt = New System.Windows.Forms.MenuItem
        Me.mnuConfirm = New System.Windows.Forms.MenuItem
        Me.mnuMarkedAsKept = New System.Windows.Forms.MenuItem
        Me.mnuDeleteAppt = New System.Windows.Forms.MenuItem
        Me.mnuClose = New System.Windows.Forms.MenuItem
        Me.grpScheduledAppt = New System.Windows.Forms.GroupBox
        Me.cboResource = New System.Windows.Forms.ComboBox
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblResource = New System.Windows.Forms.Label
        Me.lblClinic = New System.Windows.Forms.Label
        Me.grpHHLDMemberInfo = New System.Windows.Forms.GroupBox
        Me.lblBirthDateVal = New System.Windows.Forms.Label
        Me.lblWICStatusVal = New System.Windows.Forms.Label
        Me.lblMemberNameVal = New System.Windows.Forms.Label
        Me.lblHighRisk = New System.Windows.Forms.Label
        Me.lblMemberNameText = New System.Windows.Forms.Label
        Me.lblBirthDateText = New System.Windows.Forms.Label
        Me.lblWICStatusText = New System.Windows.Forms.Label
        Me.btnPrintSchedule = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnReschedule = New System.Windows.Forms.Button
        Me.btnPrintNotice = New System.Windows.Forms.Button
        Me.dgAppointments = New WIC.Windows.Common.DataGrid
        Me.grpAppt = New System.Windows.Forms.GroupBox
        Me.lblGridHeader = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.pnlCalendar = New System.Windows.Forms.Panel
        Me.hsbMonth = New System.Windows.Forms.HScrollBar
        Me.umvScheduleMaster = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.uciUltraCalendarInfo = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclUltraCalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.btnSelectedDate = New System.Windows.Forms.Button
        Me.btnSystemDate = New System.Windows.Forms.Button
        Me.btnMarkKept = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpScheduledAppt.SuspendLayout()
        Me.grpHHLDMemberInfo.SuspendLayout()
        CType(Me.dgAppointments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAppt.SuspendLayout()
        Me.pnlCalendar.SuspendLayout()
        CType(Me.umvScheduleMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mmnuAppointments
        '
        Me.mmnuAppointments.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAppts})
        '
        'mnuAppts
        '
        Me.mnuAppts.Index = 0
        Me.mnuAppts.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintSchedule, Me.mnuPrintApptNotice, Me.mnuRescheduleAppt, Me.mnuConfirm, Me.mnuMarkedAsKept, Me.mnuDeleteAppt, Me.mnuClose})
        Me.mnuAppts.Text = "&Appointments"
        '
        'mnuPrintSchedule
        '
        Me.mnuPrintSchedule.Index = 0
        Me.mnuPrintSchedule.Text = "Print &Schedule"
        '
        'mnuPrintApptNotice
        '
        Me.mnuPrintApptNotice.Index = 1
        Me.mnuPrintApptNotice.Text = "Print Appointment &Notice"
        '
        'mnuRescheduleAppt
        '
        Me.mnuRescheduleAppt.Index = 2
        Me.mnuRescheduleAppt.Text = "&Reschedule Appointment"
        '
        'mnuConfirm
        '
        Me.mnuConfirm.Index = 3
        Me.mnuConfirm.Text = "Con&firm"
        '
        'mnuMarkedAsKept
        '
        Me.mnuMarkedAsKept.Index = 4
        Me.mnuMarkedAsKept.Text = "&Mark as Kept"
        '
        'mnuDeleteAppt
        '
        Me.mnuDeleteAppt.Index = 5
        Me.mnuDeleteAppt.Text = "&Delete Appointment"
        '
        'mnuClose
        '
        Me.mnuClose.Index = 6
        Me.mnuClose.Text = "&Close"
        '
        'grpScheduledAppt
        '
        Me.grpScheduledAppt.Controls.Add(Me.cboResource)
        Me.grpScheduledAppt.Controls.Add(Me.cboClinic)
        Me.grpScheduledAppt.Controls.Add(Me.lblResource)
        Me.grpScheduledAppt.Controls.Add(Me.lblClinic)
        Me.grpScheduledAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduledAppt.Location = New System.Drawing.Point(323, 8)
        Me.grpScheduledAppt.Name = "grpScheduledAppt"
        Me.grpScheduledAppt.Size = New System.Drawing.Size(357, 80)
        Me.grpScheduledAppt.TabIndex = 1
        Me.grpScheduledAppt.TabStop = False
        Me.grpScheduledAppt.Text = "Scheduled Appointment Information"
        '
        'cboResource
        '
        Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResource.Location = New System.Drawing.Point(68, 52)
        Me.cboResource.Name = "cboResource"
        Me.cboResource.Size = New System.Drawing.Size(283, 21)
        Me.cboResource.TabIndex = 3
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(68, 20)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(283, 21)
        Me.cboClinic.TabIndex = 2
        '
        'lblResource
        '
        Me.lblResource.Location = New System.Drawing.Point(4, 56)
        Me.lblResource.Name = "lblResource"
        Me.lblResource.Size = New System.Drawing.Size(56, 14)
        Me.lblResource.TabIndex = 1
        Me.lblResource.Text = "Resource"
        Me.lblResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(24, 28)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(36, 14)
        Me.lblClinic.TabIndex = 0
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHHLDMemberInfo
        '
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblBirthDateVal)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblWICStatusVal)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblMemberNameVal)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblHighRisk)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblMemberNameText)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblBirthDateText)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblWICStatusText)
        Me.grpHHLDMemberInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHHLDMemberInfo.Location = New System.Drawing.Point(323, 92)
        Me.grpHHLDMemberInfo.Name = "grpHHLDMemberInfo"
        Me.grpHHLDMemberInfo.Size = New System.Drawing.Size(357, 120)
        Me.grpHHLDMemberInfo.TabIndex = 2
        Me.grpHHLDMemberInfo.TabStop = False
        Me.grpHHLDMemberInfo.Text = "Household Member Information"
        '
        'lblBirthDateVal
        '
        Me.lblBirthDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBirthDateVal.Location = New System.Drawing.Point(94, 49)
        Me.lblBirthDateVal.Name = "lblBirthDateVal"
        Me.lblBirthDateVal.Size = New System.Drawing.Size(88, 16)
        Me.lblBirthDateVal.TabIndex = 3
        Me.lblBirthDateVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWICStatusVal
        '
        Me.lblWICStatusVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICStatusVal.Location = New System.Drawing.Point(94, 72)
        Me.lblWICStatusVal.Name = "lblWICStatusVal"
        Me.lblWICStatusVal.Size = New System.Drawing.Size(142, 16)
        Me.lblWICStatusVal.TabIndex = 5
        Me.lblWICStatusVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMemberNameVal
        '
        Me.lblMemberNameVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMemberNameVal.Location = New System.Drawing.Point(94, 16)
        Me.lblMemberNameVal.Name = "lblMemberNameVal"
        Me.lblMemberNameVal.Size = New System.Drawing.Size(257, 28)
        Me.lblMemberNameVal.TabIndex = 1
        Me.lblMemberNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHighRisk
        '
        Me.lblHighRisk.ForeColor = System.Drawing.Color.Red
        Me.lblHighRisk.Location = New System.Drawing.Point(28, 96)
        Me.lblHighRisk.Name = "lblHighRisk"
        Me.lblHighRisk.Size = New System.Drawing.Size(58, 16)
        Me.lblHighRisk.TabIndex = 6
        Me.lblHighRisk.Text = "High Risk"
        Me.lblHighRisk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighRisk.Visible = False
        '
        'lblMemberNameText
        '
        Me.lblMemberNameText.Location = New System.Drawing.Point(6, 20)
        Me.lblMemberNameText.Name = "lblMemberNameText"
        Me.lblMemberNameText.Size = New System.Drawing.Size(80, 16)
        Me.lblMemberNameText.TabIndex = 0
        Me.lblMemberNameText.Text = "Member Name"
        Me.lblMemberNameText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBirthDateText
        '
        Me.lblBirthDateText.Location = New System.Drawing.Point(6, 49)
        Me.lblBirthDateText.Name = "lblBirthDateText"
        Me.lblBirthDateText.Size = New System.Drawing.Size(80, 16)
        Me.lblBirthDateText.TabIndex = 2
        Me.lblBirthDateText.Text = "Date of Birth"
        Me.lblBirthDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWICStatusText
        '
        Me.lblWICStatusText.Location = New System.Drawing.Point(6, 72)
        Me.lblWICStatusText.Name = "lblWICStatusText"
        Me.lblWICStatusText.Size = New System.Drawing.Size(80, 16)
        Me.lblWICStatusText.TabIndex = 4
        Me.lblWICStatusText.Text = "WIC Status"
        Me.lblWICStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrintSchedule
        '
        Me.btnPrintSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintSchedule.Location = New System.Drawing.Point(755, 14)
        Me.btnPrintSchedule.Name = "btnPrintSchedule"
        Me.btnPrintSchedule.Size = New System.Drawing.Size(112, 23)
        Me.btnPrintSchedule.TabIndex = 3
        Me.btnPrintSchedule.Text = "Print &Schedule"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(755, 194)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 24)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(755, 164)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "&Delete"
        '
        'btnConfirm
        '
        Me.btnConfirm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfirm.Location = New System.Drawing.Point(755, 104)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(112, 23)
        Me.btnConfirm.TabIndex = 6
        Me.btnConfirm.Text = "Con&firm"
        '
        'btnReschedule
        '
        Me.btnReschedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReschedule.Location = New System.Drawing.Point(755, 74)
        Me.btnReschedule.Name = "btnReschedule"
        Me.btnReschedule.Size = New System.Drawing.Size(112, 23)
        Me.btnReschedule.TabIndex = 5
        Me.btnReschedule.Text = "&Reschedule..."
        '
        'btnPrintNotice
        '
        Me.btnPrintNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintNotice.Location = New System.Drawing.Point(755, 44)
        Me.btnPrintNotice.Name = "btnPrintNotice"
        Me.btnPrintNotice.Size = New System.Drawing.Size(112, 23)
        Me.btnPrintNotice.TabIndex = 4
        Me.btnPrintNotice.Text = "Print &Notice..."
        '
        'dgAppointments
        '
        Me.dgAppointments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgAppointments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAppointments.CaptionBackColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgAppointments.CaptionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAppointments.CaptionVisible = False
        Me.dgAppointments.DataMember = ""
        Me.dgAppointments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAppointments.Location = New System.Drawing.Point(3, 35)
        Me.dgAppointments.Mode = WIC.Windows.Common.SelectionMode.InvisibleMultiSelect
        Me.dgAppointments.Name = "dgAppointments"
        Me.dgAppointments.Size = New System.Drawing.Size(873, 390)
        Me.dgAppointments.TabIndex = 9
        Me.dgAppointments.Tag = "Schedules"
        '
        'grpAppt
        '
        Me.grpAppt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpAppt.Controls.Add(Me.lblGridHeader)
        Me.grpAppt.Controls.Add(Me.dgAppointments)
        Me.grpAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAppt.Location = New System.Drawing.Point(5, 220)
        Me.grpAppt.Name = "grpAppt"
        Me.grpAppt.Size = New System.Drawing.Size(883, 429)
        Me.grpAppt.TabIndex = 10
        Me.grpAppt.TabStop = False
        Me.grpAppt.Tag = "Appts"
        '
        'lblGridHeader
        '
        Me.lblGridHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGridHeader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGridHeader.Location = New System.Drawing.Point(3, 16)
        Me.lblGridHeader.Name = "lblGridHeader"
        Me.lblGridHeader.Size = New System.Drawing.Size(873, 16)
        Me.lblGridHeader.TabIndex = 35
        Me.lblGridHeader.Text = "July"
        Me.lblGridHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYear
        '
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYear.Location = New System.Drawing.Point(139, 4)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(92, 18)
        Me.lblYear.TabIndex = 35
        Me.lblYear.Text = "2005"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMonth
        '
        Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMonth.Location = New System.Drawing.Point(4, 4)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(136, 18)
        Me.lblMonth.TabIndex = 34
        Me.lblMonth.Text = "July"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCalendar
        '
        Me.pnlCalendar.Controls.Add(Me.hsbMonth)
        Me.pnlCalendar.Controls.Add(Me.lblYear)
        Me.pnlCalendar.Controls.Add(Me.lblMonth)
        Me.pnlCalendar.Controls.Add(Me.umvScheduleMaster)
        Me.pnlCalendar.Controls.Add(Me.btnSelectedDate)
        Me.pnlCalendar.Controls.Add(Me.btnSystemDate)
        Me.pnlCalendar.Location = New System.Drawing.Point(14, 4)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(238, 168)
        Me.pnlCalendar.TabIndex = 36
        '
        'hsbMonth
        '
        Me.hsbMonth.LargeChange = 6
        Me.hsbMonth.Location = New System.Drawing.Point(72, 140)
        Me.hsbMonth.Maximum = 15
        Me.hsbMonth.Minimum = 1
        Me.hsbMonth.Name = "hsbMonth"
        Me.hsbMonth.Size = New System.Drawing.Size(96, 23)
        Me.hsbMonth.TabIndex = 37
        Me.hsbMonth.Value = 1
        '
        'umvScheduleMaster
        '
        Me.umvScheduleMaster.BackColor = System.Drawing.SystemColors.Window
        Me.umvScheduleMaster.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.umvScheduleMaster.BorderStyleDay = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.umvScheduleMaster.BorderStyleMonthHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.umvScheduleMaster.CalendarInfo = Me.uciUltraCalendarInfo
        Me.umvScheduleMaster.CalendarLook = Me.uclUltraCalendarLook
        Me.umvScheduleMaster.DayDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyle.DatesFilledWithOtherMonthData
        Me.umvScheduleMaster.DayOfWeekCaptionStyle = Infragistics.Win.UltraWinSchedule.DayOfWeekCaptionStyle.FirstLetter
        Me.umvScheduleMaster.Location = New System.Drawing.Point(4, 6)
        Me.umvScheduleMaster.MonthScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.umvScheduleMaster.Name = "umvScheduleMaster"
        Me.umvScheduleMaster.Size = New System.Drawing.Size(226, 131)
        Me.umvScheduleMaster.TabIndex = 40
        Me.umvScheduleMaster.TrailingDaysVisible = False
        Me.umvScheduleMaster.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[False]
        '
        'uciUltraCalendarInfo
        '
        Me.uciUltraCalendarInfo.DataBindingsForAppointments.BindingContextControl = Me
        Me.uciUltraCalendarInfo.DataBindingsForOwners.BindingContextControl = Me
        '
        'uclUltraCalendarLook
        '
        Appearance10.BackColor = System.Drawing.Color.Gray
        Me.uclUltraCalendarLook.DayAppearance = Appearance10
        Appearance25.ForeColor = System.Drawing.Color.Gray
        Me.uclUltraCalendarLook.DayOfWeekHeaderAppearance = Appearance25
        Appearance23.BackColor = System.Drawing.Color.Green
        Me.uclUltraCalendarLook.TodayAppearance = Appearance23
        Appearance20.ForeColor = System.Drawing.Color.Gainsboro
        Me.uclUltraCalendarLook.TrailingDayAppearance = Appearance20
        '
        'btnSelectedDate
        '
        Me.btnSelectedDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectedDate.Location = New System.Drawing.Point(168, 140)
        Me.btnSelectedDate.Name = "btnSelectedDate"
        Me.btnSelectedDate.Size = New System.Drawing.Size(70, 23)
        Me.btnSelectedDate.TabIndex = 39
        '
        'btnSystemDate
        '
        Me.btnSystemDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSystemDate.Location = New System.Drawing.Point(2, 140)
        Me.btnSystemDate.Name = "btnSystemDate"
        Me.btnSystemDate.Size = New System.Drawing.Size(70, 23)
        Me.btnSystemDate.TabIndex = 38
        '
        'btnMarkKept
        '
        Me.btnMarkKept.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMarkKept.Location = New System.Drawing.Point(755, 134)
        Me.btnMarkKept.Name = "btnMarkKept"
        Me.btnMarkKept.Size = New System.Drawing.Size(112, 23)
        Me.btnMarkKept.TabIndex = 6
        Me.btnMarkKept.Text = "&Update Kept"
        '
        'frmViewAppointments
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(892, 654)
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.grpAppt)
        Me.Controls.Add(Me.btnPrintNotice)
        Me.Controls.Add(Me.btnReschedule)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrintSchedule)
        Me.Controls.Add(Me.grpHHLDMemberInfo)
        Me.Controls.Add(Me.grpScheduledAppt)
        Me.Controls.Add(Me.btnMarkKept)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/View_Appointments_for_Date_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Menu = Me.mmnuAppointments
        Me.Name = "frmViewAppointments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Appointments For Date"
        Me.grpScheduledAppt.ResumeLayout(False)
        Me.grpHHLDMemberInfo.ResumeLayout(False)
        CType(Me.dgAppointments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAppt.ResumeLayout(False)
        Me.pnlCalendar.ResumeLayout(False)
        CType(Me.umvScheduleMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrintSchedule As System.Windows.Forms.Button
    Friend WithEvents dgAppointments As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnReschedule As System.Windows.Forms.Button
    Friend WithEvents btnPrintNotice As System.Windows.Forms.Button
    Friend WithEvents grpScheduledAppt As System.Windows.Forms.GroupBox
    Friend WithEvents grpHHLDMemberInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpAppt As System.Windows.Forms.GroupBox
    Friend WithEvents mmnuAppointments As System.Windows.Forms.MainMenu
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblBirthDateVal As System.Windows.Forms.Label
    Friend WithEvents lblWICStatusVal As System.Windows.Forms.Label
    Friend WithEvents lblMemberNameVal As System.Windows.Forms.Label
    Friend WithEvents lblHighRisk As System.Windows.Forms.Label
    Friend WithEvents lblMemberNameText As System.Windows.Forms.Label
    Friend WithEvents lblBirthDateText As System.Windows.Forms.Label
    Friend WithEvents lblWICStatusText As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnSystemDate As System.Windows.Forms.Button
    Friend WithEvents btnSelectedDate As System.Windows.Forms.Button
    Friend WithEvents lblGridHeader As System.Windows.Forms.Label
    Friend WithEvents hsbMonth As System.Windows.Forms.HScrollBar
    Friend WithEvents btnMarkKept As System.Windows.Forms.Button
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents umvScheduleMaster As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents uclUltraCalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents uciUltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
End Class
End Namespace
