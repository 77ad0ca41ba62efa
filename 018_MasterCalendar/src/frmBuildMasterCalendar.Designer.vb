Partial Public Class frmBuildMasterCalendar
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Catch ex As Exception
        End Try
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblNameVal As System.Windows.Forms.Label
    Friend WithEvents lblNametxt As System.Windows.Forms.Label
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents grpFacilities As System.Windows.Forms.GroupBox
    Friend WithEvents mnuCalendar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents tbbCounty As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDeleteCounty As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSystem As System.Windows.Forms.ToolBar
    Friend WithEvents ilToolBar As System.Windows.Forms.ImageList
    Friend WithEvents lblUndefined As System.Windows.Forms.Label
    Friend WithEvents lblDefined As System.Windows.Forms.Label
    Friend WithEvents lblHolidays As System.Windows.Forms.Label
    Friend WithEvents lblClosed As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents lblUndefinedValue As System.Windows.Forms.Label
    Friend WithEvents lblDefinedValue As System.Windows.Forms.Label
    Friend WithEvents lblHolidaysValue As System.Windows.Forms.Label
    Friend WithEvents lblClosedValue As System.Windows.Forms.Label
    Friend WithEvents tbbWreath As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDefineBusinessDays As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbUndefineBusinessDays As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbClock As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDefineGrpEducation As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbUndefineGrpEdn As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbBook As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbUnBook As System.Windows.Forms.ToolBarButton
    Friend WithEvents umvCalendar As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
    Friend WithEvents uciCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cmnuCalendar As System.Windows.Forms.ContextMenu
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents miAppointmentTypes As System.Windows.Forms.MenuItem
    Friend WithEvents miResources As System.Windows.Forms.MenuItem
    Friend WithEvents miToggle As System.Windows.Forms.MenuItem
    Friend WithEvents miDefineBusinessDays As System.Windows.Forms.MenuItem
    Friend WithEvents miUndefineBusinessDays As System.Windows.Forms.MenuItem
    Friend WithEvents miDefineBusinessHours As System.Windows.Forms.MenuItem
    Friend WithEvents miDefineGroupEducationClasses As System.Windows.Forms.MenuItem
    Friend WithEvents miUndefineGroupEducationClasses As System.Windows.Forms.MenuItem
    Friend WithEvents miDefineResourceSchedules As System.Windows.Forms.MenuItem
    Friend WithEvents miUndefineResourceSchedules As System.Windows.Forms.MenuItem
    Friend WithEvents miAdjustBusinessHours As System.Windows.Forms.MenuItem
    Friend WithEvents miAdjustGroupEducationClassesforDay As System.Windows.Forms.MenuItem
    Friend WithEvents miAdjustResourceSchedule As System.Windows.Forms.MenuItem
    Friend WithEvents miReplicateResource As System.Windows.Forms.MenuItem
    Friend WithEvents miNotesforDay As System.Windows.Forms.MenuItem
    Friend WithEvents miReplicateDaytoNewDays As System.Windows.Forms.MenuItem
    Friend WithEvents miCopySchedule As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintMasterCalendar As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintServiceSiteCalendar As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintServiceSiteGroupClassCalendar As System.Windows.Forms.MenuItem
    Friend WithEvents miClose As System.Windows.Forms.MenuItem
    Friend WithEvents miAbout As System.Windows.Forms.MenuItem
    Friend WithEvents uclCalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miPrintCalendars As System.Windows.Forms.MenuItem
    Friend WithEvents picNote As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim NoteAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance(NOTE_HOLIDAY, 113565126)
        Dim ResourcesDefinedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("ResourcesDefined", 113602688)
        Dim ResourceUndefinedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("ResourceUndefined", 113643344)
        Dim ClosedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Closed", 113736891)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildMasterCalendar))
        Me.lblNameVal = New System.Windows.Forms.Label
        Me.lblNametxt = New System.Windows.Forms.Label
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCalendar = New System.Windows.Forms.MenuItem
        Me.miAppointmentTypes = New System.Windows.Forms.MenuItem
        Me.miResources = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.miToggle = New System.Windows.Forms.MenuItem
        Me.miDefineBusinessDays = New System.Windows.Forms.MenuItem
        Me.miUndefineBusinessDays = New System.Windows.Forms.MenuItem
        Me.miDefineBusinessHours = New System.Windows.Forms.MenuItem
        Me.miDefineGroupEducationClasses = New System.Windows.Forms.MenuItem
        Me.miUndefineGroupEducationClasses = New System.Windows.Forms.MenuItem
        Me.miDefineResourceSchedules = New System.Windows.Forms.MenuItem
        Me.miUndefineResourceSchedules = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.miAdjustBusinessHours = New System.Windows.Forms.MenuItem
        Me.miAdjustGroupEducationClassesforDay = New System.Windows.Forms.MenuItem
        Me.miAdjustResourceSchedule = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.miReplicateResource = New System.Windows.Forms.MenuItem
        Me.miNotesforDay = New System.Windows.Forms.MenuItem
        Me.miReplicateDaytoNewDays = New System.Windows.Forms.MenuItem
        Me.miCopySchedule = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.miPrintCalendars = New System.Windows.Forms.MenuItem
        Me.miPrintMasterCalendar = New System.Windows.Forms.MenuItem
        Me.miPrintServiceSiteCalendar = New System.Windows.Forms.MenuItem
        Me.miPrintServiceSiteGroupClassCalendar = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.miClose = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.miAbout = New System.Windows.Forms.MenuItem
        Me.grpFacilities = New System.Windows.Forms.GroupBox
        Me.lblUndefinedValue = New System.Windows.Forms.Label
        Me.lblUndefined = New System.Windows.Forms.Label
        Me.lblDefined = New System.Windows.Forms.Label
        Me.lblHolidays = New System.Windows.Forms.Label
        Me.lblClosed = New System.Windows.Forms.Label
        Me.lblDefinedValue = New System.Windows.Forms.Label
        Me.lblHolidaysValue = New System.Windows.Forms.Label
        Me.lblClosedValue = New System.Windows.Forms.Label
        Me.tbbCounty = New System.Windows.Forms.ToolBarButton
        Me.tbbDeleteCounty = New System.Windows.Forms.ToolBarButton
        Me.tbSystem = New System.Windows.Forms.ToolBar
        Me.tbbWreath = New System.Windows.Forms.ToolBarButton
        Me.tbbDefineBusinessDays = New System.Windows.Forms.ToolBarButton
        Me.tbbUndefineBusinessDays = New System.Windows.Forms.ToolBarButton
        Me.tbbClock = New System.Windows.Forms.ToolBarButton
        Me.tbbDefineGrpEducation = New System.Windows.Forms.ToolBarButton
        Me.tbbUndefineGrpEdn = New System.Windows.Forms.ToolBarButton
        Me.tbbBook = New System.Windows.Forms.ToolBarButton
        Me.tbbUnBook = New System.Windows.Forms.ToolBarButton
        Me.ilToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.umvCalendar = New Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle()
        Me.uciCalendarInfo = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclCalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.cmnuCalendar = New System.Windows.Forms.ContextMenu
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.picNote = New System.Windows.Forms.PictureBox
        Me.grpFacilities.SuspendLayout()
        CType(Me.umvCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNameVal
        '
        Me.lblNameVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblNameVal.Location = New System.Drawing.Point(22, -43)
        Me.lblNameVal.Name = "lblNameVal"
        Me.lblNameVal.Size = New System.Drawing.Size(112, 43)
        Me.lblNameVal.TabIndex = 24
        Me.lblNameVal.Text = "Main Office"
        Me.lblNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNametxt
        '
        Me.lblNametxt.Location = New System.Drawing.Point(-46, -43)
        Me.lblNametxt.Name = "lblNametxt"
        Me.lblNametxt.Size = New System.Drawing.Size(60, 43)
        Me.lblNametxt.TabIndex = 23
        Me.lblNametxt.Text = "Name"
        Me.lblNametxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCalendar, Me.mnuHelp})
        '
        'mnuCalendar
        '
        Me.mnuCalendar.Index = 0
        Me.mnuCalendar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAppointmentTypes, Me.miResources, Me.MenuItem1, Me.miToggle, Me.miDefineBusinessDays, Me.miUndefineBusinessDays, Me.miDefineBusinessHours, Me.miDefineGroupEducationClasses, Me.miUndefineGroupEducationClasses, Me.miDefineResourceSchedules, Me.miUndefineResourceSchedules, Me.MenuItem2, Me.miAdjustBusinessHours, Me.miAdjustGroupEducationClassesforDay, Me.miAdjustResourceSchedule, Me.MenuItem5, Me.miReplicateResource, Me.miNotesforDay, Me.miReplicateDaytoNewDays, Me.miCopySchedule, Me.MenuItem6, Me.miPrintCalendars, Me.MenuItem7, Me.miClose})
        Me.mnuCalendar.Text = "&Calendar"
        '
        'miAppointmentTypes
        '
        Me.miAppointmentTypes.Index = 0
        Me.miAppointmentTypes.Text = "&Appointment Types"
        '
        'miResources
        '
        Me.miResources.Index = 1
        Me.miResources.Text = "&Resources"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'miToggle
        '
        Me.miToggle.Index = 3
        Me.miToggle.Text = "&Toggle Day As Holiday "
        '
        'miDefineBusinessDays
        '
        Me.miDefineBusinessDays.Index = 4
        Me.miDefineBusinessDays.Text = "&Define Business Days"
        '
        'miUndefineBusinessDays
        '
        Me.miUndefineBusinessDays.Index = 5
        Me.miUndefineBusinessDays.Text = "Clear Business Days"
        '
        'miDefineBusinessHours
        '
        Me.miDefineBusinessHours.Index = 6
        Me.miDefineBusinessHours.Text = "Define Business &Hours"
        '
        'miDefineGroupEducationClasses
        '
        Me.miDefineGroupEducationClasses.Index = 7
        Me.miDefineGroupEducationClasses.Text = "Define Group Education &Classes"
        '
        'miUndefineGroupEducationClasses
        '
        Me.miUndefineGroupEducationClasses.Index = 8
        Me.miUndefineGroupEducationClasses.Text = "Clear &Group Education Classes"
        '
        'miDefineResourceSchedules
        '
        Me.miDefineResourceSchedules.Index = 9
        Me.miDefineResourceSchedules.Text = "Define Resource &Schedules"
        '
        'miUndefineResourceSchedules
        '
        Me.miUndefineResourceSchedules.Index = 10
        Me.miUndefineResourceSchedules.Text = "Cle&ar Resource Schedules"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 11
        Me.MenuItem2.Text = "-"
        '
        'miAdjustBusinessHours
        '
        Me.miAdjustBusinessHours.Index = 12
        Me.miAdjustBusinessHours.Text = "Adjust &Business Hours for Day"
        '
        'miAdjustGroupEducationClassesforDay
        '
        Me.miAdjustGroupEducationClassesforDay.Index = 13
        Me.miAdjustGroupEducationClassesforDay.Text = "Adjust Group Ed&ucation Classes for Day"
        '
        'miAdjustResourceSchedule
        '
        Me.miAdjustResourceSchedule.Index = 14
        Me.miAdjustResourceSchedule.Text = "Ad&just Resource Schedule for Day"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 15
        Me.MenuItem5.Text = "-"
        '
        'miReplicateResource
        '
        Me.miReplicateResource.Index = 16
        Me.miReplicateResource.Text = "Rep&licate Resource"
        '
        'miNotesforDay
        '
        Me.miNotesforDay.Index = 17
        Me.miNotesforDay.Text = "&Notes for Day"
        '
        'miReplicateDaytoNewDays
        '
        Me.miReplicateDaytoNewDays.Index = 18
        Me.miReplicateDaytoNewDays.Text = "R&eplicate Day to New Days"
        '
        'miCopySchedule
        '
        Me.miCopySchedule.Index = 19
        Me.miCopySchedule.Text = "Cop&y Schedule to Another Clinic"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 20
        Me.MenuItem6.Text = "-"
        '
        'miPrintCalendars
        '
        Me.miPrintCalendars.Index = 21
        Me.miPrintCalendars.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miPrintMasterCalendar, Me.miPrintServiceSiteCalendar, Me.miPrintServiceSiteGroupClassCalendar})
        Me.miPrintCalendars.Text = "&Print Calendars"
        '
        'miPrintMasterCalendar
        '
        Me.miPrintMasterCalendar.Index = 0
        Me.miPrintMasterCalendar.Text = "Print &Master Calendar"
        '
        'miPrintServiceSiteCalendar
        '
        Me.miPrintServiceSiteCalendar.Index = 1
        Me.miPrintServiceSiteCalendar.Text = "Print Clinic &Detail Calendar"
        '
        'miPrintServiceSiteGroupClassCalendar
        '
        Me.miPrintServiceSiteGroupClassCalendar.Index = 2
        Me.miPrintServiceSiteGroupClassCalendar.Text = "Print Clinic &Group Class Calendar"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 22
        Me.MenuItem7.Text = "-"
        '
        'miClose
        '
        Me.miClose.Index = 23
        Me.miClose.Text = "Cl&ose"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 1
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Text = "Help On &Screen F1"
        '
        'miAbout
        '
        Me.miAbout.Index = 1
        Me.miAbout.Text = "&About WIC"
        '
        'grpFacilities
        '
        Me.grpFacilities.Controls.Add(Me.lblUndefinedValue)
        Me.grpFacilities.Controls.Add(Me.lblUndefined)
        Me.grpFacilities.Controls.Add(Me.lblDefined)
        Me.grpFacilities.Controls.Add(Me.lblHolidays)
        Me.grpFacilities.Controls.Add(Me.lblClosed)
        Me.grpFacilities.Controls.Add(Me.lblDefinedValue)
        Me.grpFacilities.Controls.Add(Me.lblHolidaysValue)
        Me.grpFacilities.Controls.Add(Me.lblClosedValue)
        Me.grpFacilities.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFacilities.Location = New System.Drawing.Point(268, 32)
        Me.grpFacilities.Name = "grpFacilities"
        Me.grpFacilities.Size = New System.Drawing.Size(332, 80)
        Me.grpFacilities.TabIndex = 4
        Me.grpFacilities.TabStop = False
        '
        'lblUndefinedValue
        '
        Me.lblUndefinedValue.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblUndefinedValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUndefinedValue.Location = New System.Drawing.Point(13, 23)
        Me.lblUndefinedValue.Name = "lblUndefinedValue"
        Me.lblUndefinedValue.Size = New System.Drawing.Size(16, 16)
        Me.lblUndefinedValue.TabIndex = 32
        '
        'lblUndefined
        '
        Me.lblUndefined.Location = New System.Drawing.Point(35, 20)
        Me.lblUndefined.Name = "lblUndefined"
        Me.lblUndefined.Size = New System.Drawing.Size(160, 23)
        Me.lblUndefined.TabIndex = 4
        Me.lblUndefined.Text = "Hours or Resources Undefined"
        Me.lblUndefined.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDefined
        '
        Me.lblDefined.Location = New System.Drawing.Point(35, 48)
        Me.lblDefined.Name = "lblDefined"
        Me.lblDefined.Size = New System.Drawing.Size(160, 23)
        Me.lblDefined.TabIndex = 4
        Me.lblDefined.Text = "Hours or Resources Defined"
        Me.lblDefined.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHolidays
        '
        Me.lblHolidays.Location = New System.Drawing.Point(260, 20)
        Me.lblHolidays.Name = "lblHolidays"
        Me.lblHolidays.Size = New System.Drawing.Size(60, 23)
        Me.lblHolidays.TabIndex = 4
        Me.lblHolidays.Text = "Holidays"
        Me.lblHolidays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClosed
        '
        Me.lblClosed.Location = New System.Drawing.Point(260, 48)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(60, 23)
        Me.lblClosed.TabIndex = 4
        Me.lblClosed.Text = "Closed"
        Me.lblClosed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDefinedValue
        '
        Me.lblDefinedValue.BackColor = System.Drawing.Color.Yellow
        Me.lblDefinedValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDefinedValue.Location = New System.Drawing.Point(13, 51)
        Me.lblDefinedValue.Name = "lblDefinedValue"
        Me.lblDefinedValue.Size = New System.Drawing.Size(16, 16)
        Me.lblDefinedValue.TabIndex = 32
        '
        'lblHolidaysValue
        '
        Me.lblHolidaysValue.BackColor = System.Drawing.Color.Red
        Me.lblHolidaysValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHolidaysValue.Location = New System.Drawing.Point(238, 23)
        Me.lblHolidaysValue.Name = "lblHolidaysValue"
        Me.lblHolidaysValue.Size = New System.Drawing.Size(16, 16)
        Me.lblHolidaysValue.TabIndex = 32
        '
        'lblClosedValue
        '
        Me.lblClosedValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblClosedValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClosedValue.Location = New System.Drawing.Point(238, 51)
        Me.lblClosedValue.Name = "lblClosedValue"
        Me.lblClosedValue.Size = New System.Drawing.Size(16, 16)
        Me.lblClosedValue.TabIndex = 32
        '
        'tbbCounty
        '
        Me.tbbCounty.ImageIndex = 0
        Me.tbbCounty.Name = "tbbCounty"
        Me.tbbCounty.ToolTipText = "Participant Search"
        '
        'tbbDeleteCounty
        '
        Me.tbbDeleteCounty.ImageIndex = 1
        Me.tbbDeleteCounty.Name = "tbbDeleteCounty"
        Me.tbbDeleteCounty.ToolTipText = "Waiting List"
        '
        'tbSystem
        '
        Me.tbSystem.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbWreath, Me.tbbDefineBusinessDays, Me.tbbUndefineBusinessDays, Me.tbbClock, Me.tbbDefineGrpEducation, Me.tbbUndefineGrpEdn, Me.tbbBook, Me.tbbUnBook})
        Me.tbSystem.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbSystem.Divider = False
        Me.tbSystem.DropDownArrows = True
        Me.tbSystem.ImageList = Me.ilToolBar
        Me.tbSystem.Location = New System.Drawing.Point(0, 0)
        Me.tbSystem.Name = "tbSystem"
        Me.tbSystem.ShowToolTips = True
        Me.tbSystem.Size = New System.Drawing.Size(826, 34)
        Me.tbSystem.TabIndex = 0
        '
        'tbbWreath
        '
        Me.tbbWreath.ImageIndex = 0
        Me.tbbWreath.Name = "tbbWreath"
        Me.tbbWreath.ToolTipText = "Toggle Day as Holiday"
        '
        'tbbDefineBusinessDays
        '
        Me.tbbDefineBusinessDays.ImageIndex = 1
        Me.tbbDefineBusinessDays.Name = "tbbDefineBusinessDays"
        Me.tbbDefineBusinessDays.ToolTipText = "Define Business Days"
        '
        'tbbUndefineBusinessDays
        '
        Me.tbbUndefineBusinessDays.ImageIndex = 2
        Me.tbbUndefineBusinessDays.Name = "tbbUndefineBusinessDays"
        Me.tbbUndefineBusinessDays.ToolTipText = "Clear Business Days"
        '
        'tbbClock
        '
        Me.tbbClock.ImageIndex = 3
        Me.tbbClock.Name = "tbbClock"
        Me.tbbClock.ToolTipText = "Define Business Hours"
        '
        'tbbDefineGrpEducation
        '
        Me.tbbDefineGrpEducation.ImageIndex = 4
        Me.tbbDefineGrpEducation.Name = "tbbDefineGrpEducation"
        Me.tbbDefineGrpEducation.ToolTipText = "Define Group Education Classes"
        '
        'tbbUndefineGrpEdn
        '
        Me.tbbUndefineGrpEdn.ImageIndex = 5
        Me.tbbUndefineGrpEdn.Name = "tbbUndefineGrpEdn"
        Me.tbbUndefineGrpEdn.ToolTipText = "Clear Group Education Classes"
        '
        'tbbBook
        '
        Me.tbbBook.ImageIndex = 6
        Me.tbbBook.Name = "tbbBook"
        Me.tbbBook.ToolTipText = "Define Resource Schedules"
        '
        'tbbUnBook
        '
        Me.tbbUnBook.ImageIndex = 7
        Me.tbbUnBook.Name = "tbbUnBook"
        Me.tbbUnBook.ToolTipText = "Clear Resource Schedules"
        '
        'ilToolBar
        '
        Me.ilToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilToolBar.ImageSize = New System.Drawing.Size(24, 24)
        Me.ilToolBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(60, 56)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboMonth.TabIndex = 1
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(8, 56)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(48, 23)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboYear
        '
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Location = New System.Drawing.Point(192, 56)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(72, 21)
        Me.cboYear.TabIndex = 2
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(60, 80)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(204, 21)
        Me.cboClinic.TabIndex = 3
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(8, 80)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(48, 23)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umvCalendar
        '
        Me.umvCalendar.AutoAppointmentDialog = False
        Me.umvCalendar.CalendarInfo = Me.uciCalendarInfo
        Me.umvCalendar.CalendarLook = Me.uclCalendarLook
        Me.umvCalendar.ContextMenu = Me.cmnuCalendar
        Me.umvCalendar.DayDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyleEnum.Prominent
        Me.umvCalendar.DayOfWeekHeaderDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyleEnum.Compact
        Me.umvCalendar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.umvCalendar.Location = New System.Drawing.Point(0, 147)
        Me.umvCalendar.Name = "umvCalendar"
        Me.umvCalendar.ScrollbarVisible = False
        Me.umvCalendar.Size = New System.Drawing.Size(826, 328)
        Me.umvCalendar.TabIndex = 5
        Me.umvCalendar.TipStyleActivity = Infragistics.Win.UltraWinSchedule.TipStyleActivity.Show
        Me.umvCalendar.UseFlatMode = Infragistics.Win.DefaultableBoolean.True
        Me.umvCalendar.VisibleWeeks = 6
        Me.umvCalendar.WeekendDisplayStyle = Infragistics.Win.UltraWinSchedule.WeekendDisplayStyleEnum.Compressed
        '
        'uciCalendarInfo
        '
        NoteAppearance.BackColor = System.Drawing.Color.Red
        ResourcesDefinedAppearance.BackColor = System.Drawing.Color.Yellow
        ResourceUndefinedAppearance.BackColor = System.Drawing.Color.White
        ClosedAppearance.BackColor = System.Drawing.Color.LightGray
        Me.uciCalendarInfo.Appearances.Add(NoteAppearance)
        Me.uciCalendarInfo.Appearances.Add(ResourcesDefinedAppearance)
        Me.uciCalendarInfo.Appearances.Add(ResourceUndefinedAppearance)
        Me.uciCalendarInfo.Appearances.Add(ClosedAppearance)
        Me.uciCalendarInfo.DataBindingsForAppointments.BindingContextControl = Me
        Me.uciCalendarInfo.DataBindingsForOwners.BindingContextControl = Me
        Me.uciCalendarInfo.MaxSelectedDays = 1
        Me.uciCalendarInfo.SelectTypeActivity = Infragistics.Win.UltraWinSchedule.SelectType.Single
        Me.uciCalendarInfo.SelectTypeDay = Infragistics.Win.UltraWinSchedule.SelectType.Single
        '
        'uclCalendarLook
        '
        Appearance1.BackColor = System.Drawing.Color.Navy
        Me.uclCalendarLook.ActiveDayAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.FontData.SizeInPoints = CType(7.0!, Single)
        Me.uclCalendarLook.DayAppearance = Appearance2
        Appearance3.FontData.SizeInPoints = CType(7.0!, Single)
        Me.uclCalendarLook.NoteAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.Green
        Me.uclCalendarLook.TodayAppearance = Appearance4
        '
        'lblMonth
        '
        Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMonth.Location = New System.Drawing.Point(8, 120)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(320, 16)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYear
        '
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYear.Location = New System.Drawing.Point(336, 120)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(336, 16)
        Me.lblYear.TabIndex = 0
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picNote
        '
        Me.picNote.Image = CType(resources.GetObject("picNote.Image"), System.Drawing.Image)
        Me.picNote.Location = New System.Drawing.Point(624, 56)
        Me.picNote.Name = "picNote"
        Me.picNote.Size = New System.Drawing.Size(16, 16)
        Me.picNote.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNote.TabIndex = 25
        Me.picNote.TabStop = False
        Me.picNote.Visible = False
        '
        'frmBuildMasterCalendar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(826, 475)
        Me.Controls.Add(Me.picNote)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.umvCalendar)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.tbSystem)
        Me.Controls.Add(Me.grpFacilities)
        Me.Controls.Add(Me.lblNameVal)
        Me.Controls.Add(Me.lblNametxt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Build_Clinic_Calendar_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.Name = "frmBuildMasterCalendar"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.grpFacilities.ResumeLayout(False)
        CType(Me.umvCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
