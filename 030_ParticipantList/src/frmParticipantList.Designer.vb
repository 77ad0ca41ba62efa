Partial Public Class frmParticipantList
        Inherits DRALENIA.BPDS.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParticipantList))
        Dim CalendarCombo_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim AppSettingsReader1 As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.sbParticipantList = New System.Windows.Forms.StatusBar
        Me.sbpStatus = New System.Windows.Forms.StatusBarPanel
        Me.sbpCurrentDateTime = New System.Windows.Forms.StatusBarPanel
        Me.btnClear = New System.Windows.Forms.Button
        Me.radDemographics = New System.Windows.Forms.RadioButton
        Me.radStateWicID = New System.Windows.Forms.RadioButton
        Me.radHouseholdID = New System.Windows.Forms.RadioButton
        Me.mnuParticipantList = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.miWaitList = New System.Windows.Forms.MenuItem
        Me.miSystemOutputs = New System.Windows.Forms.MenuItem
        Me.miDocuments = New System.Windows.Forms.MenuItem
        Me.miLabels = New System.Windows.Forms.MenuItem
        Me.miReports = New System.Windows.Forms.MenuItem
        Me.miSystemTools = New System.Windows.Forms.MenuItem
        Me.miClearOnsiteList = New System.Windows.Forms.MenuItem
        Me.miChangePassword = New System.Windows.Forms.MenuItem
        Me.miSelectClinic = New System.Windows.Forms.MenuItem
        Me.miSetDefaultPrinters = New System.Windows.Forms.MenuItem
        Me.miUnlockLockedHousehold = New System.Windows.Forms.MenuItem
        Me.miFileSeparator = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.mnuPartList = New System.Windows.Forms.MenuItem
        Me.miToggleOnsite = New System.Windows.Forms.MenuItem
        Me.miInitialContact = New System.Windows.Forms.MenuItem
        Me.miScheduleAppointment = New System.Windows.Forms.MenuItem
        Me.miMarkAppointmentKept = New System.Windows.Forms.MenuItem
        Me.miParticipantListSeparator = New System.Windows.Forms.MenuItem
        Me.miCreateNewMember = New System.Windows.Forms.MenuItem
        Me.miCreateNewHousehold = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.miAcquireMissingExternalIDs = New System.Windows.Forms.MenuItem
        Me.miCreateMemberSeparator = New System.Windows.Forms.MenuItem
        Me.miOpenParticipantFolder = New System.Windows.Forms.MenuItem
        Me.mnuActivities = New System.Windows.Forms.MenuItem
        Me.miBuildMasterCalendar = New System.Windows.Forms.MenuItem
        Me.miWorkwithOnsiteGroup = New System.Windows.Forms.MenuItem
        Me.miViewAppointmentsforDate = New System.Windows.Forms.MenuItem
        Me.miRescheduleBlockofAppointments = New System.Windows.Forms.MenuItem
        Me.miViewParticipantTransferHistory = New System.Windows.Forms.MenuItem
        Me.miFoodInstrumentDisposition = New System.Windows.Forms.MenuItem
        Me.miEBTFoodInstrumentDisposition = New System.Windows.Forms.MenuItem
        Me.miBreastfeedingCounselorBreastpumpIssuanceHistory = New System.Windows.Forms.MenuItem
        Me.miMissedAppointmentsFollowup = New System.Windows.Forms.MenuItem
        Me.mnuLocalAgencyOutreach = New System.Windows.Forms.MenuItem
        Me.miClinicCaseLoad = New System.Windows.Forms.MenuItem
        Me.miCountyCaseLoad = New System.Windows.Forms.MenuItem
        Me.miAssignedCaseload = New System.Windows.Forms.MenuItem
        Me.miCalculateEligibleCaseLoad = New System.Windows.Forms.MenuItem
        Me.miPartcipantInvestigationResults = New System.Windows.Forms.MenuItem
        Me.miInventoryMgmt = New System.Windows.Forms.MenuItem
        Me.miManageInventory = New System.Windows.Forms.MenuItem
        Me.miManageOrders = New System.Windows.Forms.MenuItem
        Me.miBreastfeedingInventory = New System.Windows.Forms.MenuItem
        Me.miProductList = New System.Windows.Forms.MenuItem
        Me.miManufacturerList = New System.Windows.Forms.MenuItem
        Me.miManufacturerBrandList = New System.Windows.Forms.MenuItem
        Me.miMBTList = New System.Windows.Forms.MenuItem
        Me.miSupplierList = New System.Windows.Forms.MenuItem
        Me.miLocationList = New System.Windows.Forms.MenuItem
        Me.miManageConsignedBreastpumps = New System.Windows.Forms.MenuItem
        Me.miRecordReplacementItem = New System.Windows.Forms.MenuItem
        Me.miDirectShipManagement = New System.Windows.Forms.MenuItem
        Me.miPotentialDuplicateParticipants = New System.Windows.Forms.MenuItem
        Me.miBatchIssueManagement = New System.Windows.Forms.MenuItem
        Me.miBatchIssueResolution = New System.Windows.Forms.MenuItem
        Me.miBatchIssueHistory = New System.Windows.Forms.MenuItem
        Me.miViewServiceSiteRedemptions = New System.Windows.Forms.MenuItem
        Me.mnuBreastFeeding = New System.Windows.Forms.MenuItem
        Me.miBreastfeedingItemIssuanceHistory = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.miScreenHelp = New System.Windows.Forms.MenuItem
        Me.miWicTopics = New System.Windows.Forms.MenuItem
        Me.miHelpSeparator = New System.Windows.Forms.MenuItem
        Me.miAboutWic = New System.Windows.Forms.MenuItem
        Me.tbParticipantList = New System.Windows.Forms.ToolBar
        Me.tbbManageWaitingList = New System.Windows.Forms.ToolBarButton
        Me.tbbSystemOutputs = New System.Windows.Forms.ToolBarButton
        Me.tbbSystemTools = New System.Windows.Forms.ToolBarButton
        Me.tbbExit = New System.Windows.Forms.ToolBarButton
        Me.tbbSeparator = New System.Windows.Forms.ToolBarButton
        Me.tbbToggleParticipantOnsite = New System.Windows.Forms.ToolBarButton
        Me.tbbInitialContact = New System.Windows.Forms.ToolBarButton
        Me.tbbScheduleAppointment = New System.Windows.Forms.ToolBarButton
        Me.tbbCreateNewMember = New System.Windows.Forms.ToolBarButton
        Me.tbbCreateNewHousehold = New System.Windows.Forms.ToolBarButton
        Me.tbbBuildMasterCalendar = New System.Windows.Forms.ToolBarButton
        Me.tbbAssignedCaseload = New System.Windows.Forms.ToolBarButton
        Me.tbbClinicCaseload = New System.Windows.Forms.ToolBarButton
        Me.tbbCountyCaseload = New System.Windows.Forms.ToolBarButton
        Me.tbbOpenParticipantFolder = New System.Windows.Forms.ToolBarButton
        Me.btnShowHideDetails = New System.Windows.Forms.Button
        Me.ParticipantListTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.rbPAN = New System.Windows.Forms.RadioButton
        Me.lblProgram = New System.Windows.Forms.Label
        Me.cboProgram = New System.Windows.Forms.ComboBox
        Me.pnlParticipantDetails = New System.Windows.Forms.Panel
        Me.lblMidcertificationDueValue = New System.Windows.Forms.Label
        Me.lblMidcertificationDueText = New System.Windows.Forms.Label
        Me.LblMidCertificationCompleteValue = New System.Windows.Forms.Label
        Me.LblMidcertificationCompleteText = New System.Windows.Forms.Label
        Me.lblCheckedOutVal = New System.Windows.Forms.Label
        Me.lblCheckedOut = New System.Windows.Forms.Label
        Me.lblNextAppointment = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblGenderValue = New System.Windows.Forms.Label
        Me.lblTerminationReasonValue = New System.Windows.Forms.Label
        Me.lblTerminationReasonText = New System.Windows.Forms.Label
        Me.lblCertificationEndValue = New System.Windows.Forms.Label
        Me.lblCertificationEndText = New System.Windows.Forms.Label
        Me.lblCertificationEffectiveValue = New System.Windows.Forms.Label
        Me.lblCertificationEffectiveText = New System.Windows.Forms.Label
        Me.lblTerminationDateValue = New System.Windows.Forms.Label
        Me.lblTerminationDateText = New System.Windows.Forms.Label
        Me.lblGenderText = New System.Windows.Forms.Label
        Me.lblWicStatusValue = New System.Windows.Forms.Label
        Me.lblWicCategoryText = New System.Windows.Forms.Label
        Me.grpLastDateUse = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblLDTU = New System.Windows.Forms.Label
        Me.lblPFDTU = New System.Windows.Forms.Label
        Me.lblPFDTUValueTriMonthly = New System.Windows.Forms.Label
        Me.lblPFDTUValueBiMonthly = New System.Windows.Forms.Label
        Me.lblPFDTUValueMonthly = New System.Windows.Forms.Label
        Me.lblTriMonthlyCheckStatus = New System.Windows.Forms.Label
        Me.lblBiMonthlyCheckStatus = New System.Windows.Forms.Label
        Me.lblMonthlyCheckStatus = New System.Windows.Forms.Label
        Me.lblLastDateToUseValueTriMonthly = New System.Windows.Forms.Label
        Me.lblLastDateToUseValueBiMonthly = New System.Windows.Forms.Label
        Me.lblLastDateToUseValueMonthly = New System.Windows.Forms.Label
        Me.lblIssuanceFrequencyValue = New System.Windows.Forms.Label
        Me.lblIssuanceFrequencyText = New System.Windows.Forms.Label
        Me.pnlHighRisk = New System.Windows.Forms.Panel
        Me.btnSaveKept = New System.Windows.Forms.Button
        Me.dgParticipantList = New System.Windows.Forms.DataGridView
        Me.colONPREMISESDTTM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAppointmentID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAppointmentTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAppointmentType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKept = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colExternalID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSTATEWICID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHOUSEHOLDID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLASTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFIRSTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMIDDLEINITIAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDATEOFBIRTH = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colWICSTATUS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGENDER = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colResource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAGENCYID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSERVICESITEID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAUTHREPLASTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAUTHREPFIRSTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAUTHREPMIDDLEINITIAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDuplicateOf = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpStateWicID = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeStateWicID = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.grpWheretoSearch = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radExternalData = New System.Windows.Forms.RadioButton
        Me.radAppointmentsForToday = New System.Windows.Forms.RadioButton
        Me.radStatewide = New System.Windows.Forms.RadioButton
        Me.radLocal = New System.Windows.Forms.RadioButton
        Me.radAgency = New System.Windows.Forms.RadioButton
        Me.radOnSite = New System.Windows.Forms.RadioButton
        Me.grpDemographics = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpAuthRep = New System.Windows.Forms.GroupBox
        Me.txtAuthRepMiddleInitial = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAuthRepFirstName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAuthRepLastName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpParticipant = New System.Windows.Forms.GroupBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.umeSocialSecurityNumber = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblSocialSecurityNumber = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblDOB = New System.Windows.Forms.Label
        Me.uccDateOfBirth = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.txtMiddleInitial = New System.Windows.Forms.TextBox
        Me.lblMI = New System.Windows.Forms.Label
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.grpHouseholdID = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeHouseholdID = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umePAN = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpCurrentDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlParticipantDetails.SuspendLayout()
        Me.grpLastDateUse.SuspendLayout()
        CType(Me.dgParticipantList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStateWicID.SuspendLayout()
        Me.grpWheretoSearch.SuspendLayout()
        Me.grpDemographics.SuspendLayout()
        Me.grpAuthRep.SuspendLayout()
        Me.grpParticipant.SuspendLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHouseholdID.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(881, 54)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 23)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "&Search"
        '
        'sbParticipantList
        '
        Me.sbParticipantList.Location = New System.Drawing.Point(0, 654)
        Me.sbParticipantList.Name = "sbParticipantList"
        Me.sbParticipantList.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpStatus, Me.sbpCurrentDateTime})
        Me.sbParticipantList.ShowPanels = True
        Me.sbParticipantList.Size = New System.Drawing.Size(973, 21)
        Me.sbParticipantList.TabIndex = 2
        '
        'sbpStatus
        '
        Me.sbpStatus.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sbpStatus.Name = "sbpStatus"
        Me.sbpStatus.Width = 806
        '
        'sbpCurrentDateTime
        '
        Me.sbpCurrentDateTime.Name = "sbpCurrentDateTime"
        Me.sbpCurrentDateTime.Width = 150
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(881, 95)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 23)
        Me.btnClear.TabIndex = 16
        Me.btnClear.Text = "&Clear"
        '
        'radDemographics
        '
        Me.radDemographics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDemographics.Location = New System.Drawing.Point(288, 44)
        Me.radDemographics.Name = "radDemographics"
        Me.radDemographics.Size = New System.Drawing.Size(98, 24)
        Me.radDemographics.TabIndex = 5
        Me.radDemographics.TabStop = True
        Me.radDemographics.Text = "Demographics"
        '
        'radStateWicID
        '
        Me.radStateWicID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radStateWicID.Location = New System.Drawing.Point(176, 48)
        Me.radStateWicID.Name = "radStateWicID"
        Me.radStateWicID.Size = New System.Drawing.Size(88, 15)
        Me.radStateWicID.TabIndex = 2
        Me.radStateWicID.TabStop = True
        Me.radStateWicID.Text = "State WIC ID"
        '
        'radHouseholdID
        '
        Me.radHouseholdID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radHouseholdID.Location = New System.Drawing.Point(176, 96)
        Me.radHouseholdID.Name = "radHouseholdID"
        Me.radHouseholdID.Size = New System.Drawing.Size(88, 16)
        Me.radHouseholdID.TabIndex = 3
        Me.radHouseholdID.TabStop = True
        Me.radHouseholdID.Text = "Household ID"
        '
        'mnuParticipantList
        '
        Me.mnuParticipantList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuPartList, Me.mnuActivities, Me.mnuBreastFeeding, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miWaitList, Me.miSystemOutputs, Me.miSystemTools, Me.miFileSeparator, Me.miExit})
        Me.mnuFile.Text = "&File"
        '
        'miWaitList
        '
        Me.miWaitList.Index = 0
        Me.miWaitList.Text = "&Waiting List"
        '
        'miSystemOutputs
        '
        Me.miSystemOutputs.Index = 1
        Me.miSystemOutputs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDocuments, Me.miLabels, Me.miReports})
        Me.miSystemOutputs.Text = "System &Outputs"
        '
        'miDocuments
        '
        Me.miDocuments.Index = 0
        Me.miDocuments.Text = "&Documents"
        '
        'miLabels
        '
        Me.miLabels.Index = 1
        Me.miLabels.Text = "&Labels"
        '
        'miReports
        '
        Me.miReports.Index = 2
        Me.miReports.Text = "&Reports"
        '
        'miSystemTools
        '
        Me.miSystemTools.Index = 2
        Me.miSystemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miClearOnsiteList, Me.miChangePassword, Me.miSelectClinic, Me.miSetDefaultPrinters, Me.miUnlockLockedHousehold})
        Me.miSystemTools.Text = "&System Tools"
        '
        'miClearOnsiteList
        '
        Me.miClearOnsiteList.Index = 0
        Me.miClearOnsiteList.Text = "Clear &On-site List"
        '
        'miChangePassword
        '
        Me.miChangePassword.Index = 1
        Me.miChangePassword.Text = "Change &Password"
        '
        'miSelectClinic
        '
        Me.miSelectClinic.Index = 2
        Me.miSelectClinic.Text = "Select &Clinic"
        '
        'miSetDefaultPrinters
        '
        Me.miSetDefaultPrinters.Index = 3
        Me.miSetDefaultPrinters.Text = "Select &Default Printers"
        '
        'miUnlockLockedHousehold
        '
        Me.miUnlockLockedHousehold.Index = 4
        Me.miUnlockLockedHousehold.Text = "&Unlock Locked Household"
        '
        'miFileSeparator
        '
        Me.miFileSeparator.Index = 3
        Me.miFileSeparator.Text = "-"
        '
        'miExit
        '
        Me.miExit.Index = 4
        Me.miExit.Text = "E&xit"
        '
        'mnuPartList
        '
        Me.mnuPartList.Index = 1
        Me.mnuPartList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miToggleOnsite, Me.miInitialContact, Me.miScheduleAppointment, Me.miMarkAppointmentKept, Me.miParticipantListSeparator, Me.miCreateNewMember, Me.miCreateNewHousehold, Me.MenuItem1, Me.miAcquireMissingExternalIDs, Me.miCreateMemberSeparator, Me.miOpenParticipantFolder})
        Me.mnuPartList.Text = "&Participant List"
        '
        'miToggleOnsite
        '
        Me.miToggleOnsite.Enabled = False
        Me.miToggleOnsite.Index = 0
        Me.miToggleOnsite.Text = "&Toggle On-site"
        '
        'miInitialContact
        '
        Me.miInitialContact.Enabled = False
        Me.miInitialContact.Index = 1
        Me.miInitialContact.Text = "&Initial Contact"
        '
        'miScheduleAppointment
        '
        Me.miScheduleAppointment.Enabled = False
        Me.miScheduleAppointment.Index = 2
        Me.miScheduleAppointment.Text = "&Schedule Appointment"
        '
        'miMarkAppointmentKept
        '
        Me.miMarkAppointmentKept.Enabled = False
        Me.miMarkAppointmentKept.Index = 3
        Me.miMarkAppointmentKept.Text = "Mark Appointment as &Kept"
        '
        'miParticipantListSeparator
        '
        Me.miParticipantListSeparator.Index = 4
        Me.miParticipantListSeparator.Text = "-"
        '
        'miCreateNewMember
        '
        Me.miCreateNewMember.Enabled = False
        Me.miCreateNewMember.Index = 5
        Me.miCreateNewMember.Text = "Create New &Member"
        '
        'miCreateNewHousehold
        '
        Me.miCreateNewHousehold.Index = 6
        Me.miCreateNewHousehold.Text = "Create New &Household"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 7
        Me.MenuItem1.Text = "-"
        '
        'miAcquireMissingExternalIDs
        '
        Me.miAcquireMissingExternalIDs.Enabled = False
        Me.miAcquireMissingExternalIDs.Index = 8
        Me.miAcquireMissingExternalIDs.Text = "&Acquire All Missing External IDs"
        '
        'miCreateMemberSeparator
        '
        Me.miCreateMemberSeparator.Index = 9
        Me.miCreateMemberSeparator.Text = "-"
        '
        'miOpenParticipantFolder
        '
        Me.miOpenParticipantFolder.Enabled = False
        Me.miOpenParticipantFolder.Index = 10
        Me.miOpenParticipantFolder.Text = "Open &Participant Folder"
        '
        'mnuActivities
        '
        Me.mnuActivities.Index = 2
        Me.mnuActivities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBuildMasterCalendar, Me.miWorkwithOnsiteGroup, Me.miViewAppointmentsforDate, Me.miRescheduleBlockofAppointments, Me.miViewParticipantTransferHistory, Me.miFoodInstrumentDisposition, Me.miBreastfeedingCounselorBreastpumpIssuanceHistory, Me.miMissedAppointmentsFollowup, Me.mnuLocalAgencyOutreach, Me.miClinicCaseLoad, Me.miCountyCaseLoad, Me.miAssignedCaseload, Me.miCalculateEligibleCaseLoad, Me.miPartcipantInvestigationResults, Me.miInventoryMgmt, Me.miManageConsignedBreastpumps, Me.miRecordReplacementItem, Me.miDirectShipManagement, Me.miPotentialDuplicateParticipants, Me.miBatchIssueResolution, Me.miViewServiceSiteRedemptions})
        Me.mnuActivities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBuildMasterCalendar, Me.miWorkwithOnsiteGroup, Me.miViewAppointmentsforDate, Me.miRescheduleBlockofAppointments, Me.miViewParticipantTransferHistory, Me.miFoodInstrumentDisposition, Me.miBreastfeedingCounselorBreastpumpIssuanceHistory, Me.miMissedAppointmentsFollowup, Me.mnuLocalAgencyOutreach, Me.miClinicCaseLoad, Me.miCountyCaseLoad, Me.miAssignedCaseload, Me.miCalculateEligibleCaseLoad, Me.miPartcipantInvestigationResults, Me.miInventoryMgmt, Me.miManageConsignedBreastpumps, Me.miRecordReplacementItem, Me.miDirectShipManagement, Me.miPotentialDuplicateParticipants, Me.miBatchIssueManagement, Me.miEBTFoodInstrumentDisposition})
        Me.mnuActivities.Text = "&Activities"
        '
        'miBuildMasterCalendar
        '
        Me.miBuildMasterCalendar.Index = 0
        Me.miBuildMasterCalendar.Text = "&Build Master Calendar"
        '
        'miWorkwithOnsiteGroup
        '
        Me.miWorkwithOnsiteGroup.Index = 1
        Me.miWorkwithOnsiteGroup.Text = "&Work with On-site Group"
        '
        'miViewAppointmentsforDate
        '
        Me.miViewAppointmentsforDate.Index = 2
        Me.miViewAppointmentsforDate.Text = "View Appointments for &Date"
        '
        'miRescheduleBlockofAppointments
        '
        Me.miRescheduleBlockofAppointments.Index = 3
        Me.miRescheduleBlockofAppointments.Text = "&Reschedule Block of Appointments"
        '
        'miViewParticipantTransferHistory
        '
        Me.miViewParticipantTransferHistory.Index = 4
        Me.miViewParticipantTransferHistory.Text = "&View Participant Transfer History"
        '
        'miFoodInstrumentDisposition
        '
        Me.miFoodInstrumentDisposition.Index = 5
        Me.miFoodInstrumentDisposition.Text = "Food Instrumen&t Disposition"
        '
        'miBreastfeedingCounselorBreastpumpIssuanceHistory
        '
        Me.miBreastfeedingCounselorBreastpumpIssuanceHistory.Index = 6
        Me.miBreastfeedingCounselorBreastpumpIssuanceHistory.Text = "Peer Counselor I&tem Issuance History"
        '
        'miMissedAppointmentsFollowup
        '
        Me.miMissedAppointmentsFollowup.Index = 7
        Me.miMissedAppointmentsFollowup.Text = "M&issed Appointments Follow-up"
        '
        'mnuLocalAgencyOutreach
        '
        Me.mnuLocalAgencyOutreach.Index = 8
        Me.mnuLocalAgencyOutreach.Text = "Local Agency Outreach"
        '
        'miClinicCaseLoad
        '
        Me.miClinicCaseLoad.Index = 9
        Me.miClinicCaseLoad.Text = "Estimated Case&load"
        '
        'miCountyCaseLoad
        '
        Me.miCountyCaseLoad.Index = 10
        Me.miCountyCaseLoad.Text = "Cou&nty Caseload"
        '
        'miAssignedCaseload
        '
        Me.miAssignedCaseload.Index = 11
        Me.miAssignedCaseload.Text = "Assigned &Caseload"
        '
        'miCalculateEligibleCaseLoad
        '
        Me.miCalculateEligibleCaseLoad.Index = 12
        Me.miCalculateEligibleCaseLoad.Text = "Calc&ulate Estimated Eligible Caseload"
        '
        'miPartcipantInvestigationResults
        '
        Me.miPartcipantInvestigationResults.Index = 13
        Me.miPartcipantInvestigationResults.Text = "Duplicate &Participant Investigation Results"
        '
        'miInventoryMgmt
        '
        Me.miInventoryMgmt.Index = 14
        Me.miInventoryMgmt.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miManageInventory, Me.miManageOrders, Me.miBreastfeedingInventory, Me.miProductList, Me.miManufacturerList, Me.miManufacturerBrandList, Me.miMBTList, Me.miSupplierList, Me.miLocationList})
        Me.miInventoryMgmt.Text = "&Manage Inventory"
        Me.miInventoryMgmt.Visible = False
        '
        'miManageInventory
        '
        Me.miManageInventory.Index = 0
        Me.miManageInventory.Text = "Manage &Inventory"
        '
        'miManageOrders
        '
        Me.miManageOrders.Index = 1
        Me.miManageOrders.Text = "Manage &Orders"
        '
        'miBreastfeedingInventory
        '
        Me.miBreastfeedingInventory.Index = 2
        Me.miBreastfeedingInventory.Text = "B&reastfeeding Inventory Reports"
        '
        'miProductList
        '
        Me.miProductList.Index = 3
        Me.miProductList.Text = "Pro&duct List"
        '
        'miManufacturerList
        '
        Me.miManufacturerList.Index = 4
        Me.miManufacturerList.Text = "&Manufacturer List"
        '
        'miManufacturerBrandList
        '
        Me.miManufacturerBrandList.Index = 5
        Me.miManufacturerBrandList.Text = "Manufacturer &Brand List"
        '
        'miMBTList
        '
        Me.miMBTList.Index = 6
        Me.miMBTList.Text = "Manufacturer Brand &Type List"
        '
        'miSupplierList
        '
        Me.miSupplierList.Index = 7
        Me.miSupplierList.Text = "&Supplier List"
        '
        'miLocationList
        '
        Me.miLocationList.Index = 8
        Me.miLocationList.Text = "&Location List"
        '
        'miManageConsignedBreastpumps
        '
        Me.miManageConsignedBreastpumps.Index = 15
        Me.miManageConsignedBreastpumps.Text = "Manage Consigne&d Breastpumps"
        Me.miManageConsignedBreastpumps.Visible = False
        '
        'miRecordReplacementItem
        '
        Me.miRecordReplacementItem.Index = 16
        Me.miRecordReplacementItem.Text = "Record Re&placement Item"
        '
        'miDirectShipManagement
        '
        Me.miDirectShipManagement.Index = 17
        Me.miDirectShipManagement.ShowShortcut = False
        Me.miDirectShipManagement.Text = "Manage Direct &Shipment Item Redemption"
        Me.miDirectShipManagement.Visible = False
        '
        'miPotentialDuplicateParticipants
        '
        Me.miPotentialDuplicateParticipants.Index = 18
        Me.miPotentialDuplicateParticipants.Text = "Potential Duplicate Participants"
        Me.miPotentialDuplicateParticipants.Visible = False
        '
        'miBatchIssueManagement
        '
        Me.miBatchIssueManagement.Index = 19
        Me.miBatchIssueManagement.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBatchIssueResolution, Me.miBatchIssueHistory})
        Me.miBatchIssueManagement.Text = "B&atch Issue Management"
        '
        'miBatchIssueResolution
        '
        Me.miBatchIssueResolution.Index = 0
        Me.miBatchIssueResolution.Text = "Batch Issu&e Resolution"
        '
        'miBatchIssueHistory
        '
        Me.miBatchIssueHistory.Index = 1
        Me.miBatchIssueHistory.Text = "Batch Issue &History"
        '
        'miViewServiceSiteRedemptions
        '
        Me.miViewServiceSiteRedemptions.Index = 20
        Me.miViewServiceSiteRedemptions.Text = "View Service Site Redempti&ons"
        Me.miEBTFoodInstrumentDisposition.Index = 21
        Me.miEBTFoodInstrumentDisposition.Text = "&EBT Food Instrument Disposition"
        '
        'mnuBreastFeeding
        '
        Me.mnuBreastFeeding.Index = 3
        Me.mnuBreastFeeding.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBreastfeedingItemIssuanceHistory})
        Me.mnuBreastFeeding.Text = "&Breastfeeding"
        '
        'miBreastfeedingItemIssuanceHistory
        '
        Me.miBreastfeedingItemIssuanceHistory.Index = 0
        Me.miBreastfeedingItemIssuanceHistory.Text = "&Breastfeeding Item Issuance History"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miScreenHelp, Me.miWicTopics, Me.miHelpSeparator, Me.miAboutWic})
        Me.mnuHelp.Text = "&Help"
        '
        'miScreenHelp
        '
        Me.miScreenHelp.Index = 0
        Me.miScreenHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miScreenHelp.Text = "Help on &Screen "
        '
        'miWicTopics
        '
        Me.miWicTopics.Index = 1
        Me.miWicTopics.Text = "&WIC Help Topics"
        '
        'miHelpSeparator
        '
        Me.miHelpSeparator.Index = 2
        Me.miHelpSeparator.Text = "-"
        '
        'miAboutWic
        '
        Me.miAboutWic.Index = 3
        Me.miAboutWic.Text = "&About WIC"
        '
        'tbParticipantList
        '
        Me.tbParticipantList.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbManageWaitingList, Me.tbbSystemOutputs, Me.tbbSystemTools, Me.tbbExit, Me.tbbSeparator, Me.tbbToggleParticipantOnsite, Me.tbbInitialContact, Me.tbbScheduleAppointment, Me.tbbCreateNewMember, Me.tbbCreateNewHousehold, Me.tbbBuildMasterCalendar, Me.tbbAssignedCaseload, Me.tbbClinicCaseload, Me.tbbCountyCaseload, Me.tbbOpenParticipantFolder})
        Me.tbParticipantList.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbParticipantList.DropDownArrows = True
        Me.tbParticipantList.Location = New System.Drawing.Point(0, 0)
        Me.tbParticipantList.Name = "tbParticipantList"
        Me.tbParticipantList.ShowToolTips = True
        Me.tbParticipantList.Size = New System.Drawing.Size(973, 36)
        Me.tbParticipantList.TabIndex = 59
        Me.tbParticipantList.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbbManageWaitingList
        '
        Me.tbbManageWaitingList.ImageIndex = 1
        Me.tbbManageWaitingList.Name = "tbbManageWaitingList"
        Me.tbbManageWaitingList.ToolTipText = "Manage List"
        '
        'tbbSystemOutputs
        '
        Me.tbbSystemOutputs.ImageIndex = 2
        Me.tbbSystemOutputs.Name = "tbbSystemOutputs"
        Me.tbbSystemOutputs.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbSystemOutputs.ToolTipText = "System Outputs"
        '
        'tbbSystemTools
        '
        Me.tbbSystemTools.ImageIndex = 3
        Me.tbbSystemTools.Name = "tbbSystemTools"
        Me.tbbSystemTools.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbSystemTools.ToolTipText = "System Tools"
        '
        'tbbExit
        '
        Me.tbbExit.ImageIndex = 4
        Me.tbbExit.Name = "tbbExit"
        Me.tbbExit.ToolTipText = "Exit State Office Application"
        '
        'tbbSeparator
        '
        Me.tbbSeparator.Name = "tbbSeparator"
        Me.tbbSeparator.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbToggleParticipantOnsite
        '
        Me.tbbToggleParticipantOnsite.Enabled = False
        Me.tbbToggleParticipantOnsite.ImageIndex = 5
        Me.tbbToggleParticipantOnsite.Name = "tbbToggleParticipantOnsite"
        Me.tbbToggleParticipantOnsite.ToolTipText = "Toggle On-site"
        '
        'tbbInitialContact
        '
        Me.tbbInitialContact.Enabled = False
        Me.tbbInitialContact.ImageIndex = 13
        Me.tbbInitialContact.Name = "tbbInitialContact"
        Me.tbbInitialContact.ToolTipText = "Initial Contact"
        '
        'tbbScheduleAppointment
        '
        Me.tbbScheduleAppointment.Enabled = False
        Me.tbbScheduleAppointment.ImageIndex = 12
        Me.tbbScheduleAppointment.Name = "tbbScheduleAppointment"
        Me.tbbScheduleAppointment.ToolTipText = "Schedule Appointments"
        '
        'tbbCreateNewMember
        '
        Me.tbbCreateNewMember.Enabled = False
        Me.tbbCreateNewMember.ImageIndex = 6
        Me.tbbCreateNewMember.Name = "tbbCreateNewMember"
        Me.tbbCreateNewMember.ToolTipText = "Create New Member"
        '
        'tbbCreateNewHousehold
        '
        Me.tbbCreateNewHousehold.ImageIndex = 7
        Me.tbbCreateNewHousehold.Name = "tbbCreateNewHousehold"
        Me.tbbCreateNewHousehold.ToolTipText = "Create New Household"
        '
        'tbbBuildMasterCalendar
        '
        Me.tbbBuildMasterCalendar.ImageIndex = 9
        Me.tbbBuildMasterCalendar.Name = "tbbBuildMasterCalendar"
        Me.tbbBuildMasterCalendar.ToolTipText = "Build Master Calendar"
        '
        'tbbAssignedCaseload
        '
        Me.tbbAssignedCaseload.ImageIndex = 6
        Me.tbbAssignedCaseload.Name = "tbbAssignedCaseload"
        Me.tbbAssignedCaseload.ToolTipText = "Assigned Caseload"
        Me.tbbAssignedCaseload.Visible = False
        '
        'tbbClinicCaseload
        '
        Me.tbbClinicCaseload.Name = "tbbClinicCaseload"
        Me.tbbClinicCaseload.ToolTipText = "Estimated Caseload"
        Me.tbbClinicCaseload.Visible = False
        '
        'tbbCountyCaseload
        '
        Me.tbbCountyCaseload.Name = "tbbCountyCaseload"
        Me.tbbCountyCaseload.ToolTipText = "County Caseload"
        Me.tbbCountyCaseload.Visible = False
        '
        'tbbOpenParticipantFolder
        '
        Me.tbbOpenParticipantFolder.Enabled = False
        Me.tbbOpenParticipantFolder.ImageIndex = 8
        Me.tbbOpenParticipantFolder.Name = "tbbOpenParticipantFolder"
        Me.tbbOpenParticipantFolder.ToolTipText = "Open Participant Folder"
        '
        'btnShowHideDetails
        '
        Me.btnShowHideDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowHideDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowHideDetails.Location = New System.Drawing.Point(881, 136)
        Me.btnShowHideDetails.Name = "btnShowHideDetails"
        Me.btnShowHideDetails.Size = New System.Drawing.Size(80, 24)
        Me.btnShowHideDetails.TabIndex = 17
        Me.btnShowHideDetails.Text = ShowDetails
        '
        'ParticipantListTimer
        '
        Me.ParticipantListTimer.Enabled = CType(AppSettingsReader1.GetValue("ParticipantFolderTimer.Enabled", GetType(System.Boolean)), Boolean)
        '
        'rbPAN
        '
        Me.rbPAN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbPAN.Location = New System.Drawing.Point(176, 145)
        Me.rbPAN.Name = "rbPAN"
        Me.rbPAN.Size = New System.Drawing.Size(56, 16)
        Me.rbPAN.TabIndex = 4
        Me.rbPAN.TabStop = True
        Me.rbPAN.Text = "PAN#"
        '
        'lblProgram
        '
        Me.lblProgram.AutoSize = True
        Me.lblProgram.Location = New System.Drawing.Point(16, 201)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(46, 13)
        Me.lblProgram.TabIndex = 63
        Me.lblProgram.Text = "Program"
        Me.lblProgram.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblProgram.Visible = False
        '
        'cboProgram
        '
        Me.cboProgram.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProgram.Items.AddRange(New Object() {"WIC"})
        Me.cboProgram.Location = New System.Drawing.Point(72, 199)
        Me.cboProgram.Name = "cboProgram"
        Me.cboProgram.Size = New System.Drawing.Size(88, 21)
        Me.cboProgram.TabIndex = 1
        Me.cboProgram.Tag = "Program"
        Me.cboProgram.Visible = False
        '
        'pnlParticipantDetails
        '
        Me.pnlParticipantDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlParticipantDetails.Controls.Add(Me.lblMidcertificationDueValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblMidcertificationDueText)
        Me.pnlParticipantDetails.Controls.Add(Me.LblMidCertificationCompleteValue)
        Me.pnlParticipantDetails.Controls.Add(Me.LblMidcertificationCompleteText)
        Me.pnlParticipantDetails.Controls.Add(Me.lblCheckedOutVal)
        Me.pnlParticipantDetails.Controls.Add(Me.lblCheckedOut)
        Me.pnlParticipantDetails.Controls.Add(Me.lblNextAppointment)
        Me.pnlParticipantDetails.Controls.Add(Me.Label2)
        Me.pnlParticipantDetails.Controls.Add(Me.lblTelephone)
        Me.pnlParticipantDetails.Controls.Add(Me.Label4)
        Me.pnlParticipantDetails.Controls.Add(Me.lblGenderValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblTerminationReasonValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblTerminationReasonText)
        Me.pnlParticipantDetails.Controls.Add(Me.lblCertificationEndValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblCertificationEndText)
        Me.pnlParticipantDetails.Controls.Add(Me.lblCertificationEffectiveValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblCertificationEffectiveText)
        Me.pnlParticipantDetails.Controls.Add(Me.lblTerminationDateValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblTerminationDateText)
        Me.pnlParticipantDetails.Controls.Add(Me.lblGenderText)
        Me.pnlParticipantDetails.Controls.Add(Me.lblWicStatusValue)
        Me.pnlParticipantDetails.Controls.Add(Me.lblWicCategoryText)
        Me.pnlParticipantDetails.Controls.Add(Me.grpLastDateUse)
        Me.pnlParticipantDetails.Location = New System.Drawing.Point(8, 516)
        Me.pnlParticipantDetails.Margin = New System.Windows.Forms.Padding(8)
        Me.pnlParticipantDetails.Name = "pnlParticipantDetails"
        Me.pnlParticipantDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlParticipantDetails.Size = New System.Drawing.Size(937, 132)
        Me.pnlParticipantDetails.TabIndex = 65
        Me.pnlParticipantDetails.Visible = False
        '
        'lblMidcertificationDueValue
        '
        Me.lblMidcertificationDueValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMidcertificationDueValue.Location = New System.Drawing.Point(360, 25)
        Me.lblMidcertificationDueValue.Name = "lblMidcertificationDueValue"
        Me.lblMidcertificationDueValue.Size = New System.Drawing.Size(112, 16)
        Me.lblMidcertificationDueValue.TabIndex = 37
        Me.lblMidcertificationDueValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMidcertificationDueText
        '
        Me.lblMidcertificationDueText.Location = New System.Drawing.Point(216, 24)
        Me.lblMidcertificationDueText.Name = "lblMidcertificationDueText"
        Me.lblMidcertificationDueText.Size = New System.Drawing.Size(141, 16)
        Me.lblMidcertificationDueText.TabIndex = 36
        Me.lblMidcertificationDueText.Text = "Mid-certification Due"
        Me.lblMidcertificationDueText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblMidCertificationCompleteValue
        '
        Me.LblMidCertificationCompleteValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LblMidCertificationCompleteValue.Location = New System.Drawing.Point(360, 41)
        Me.LblMidCertificationCompleteValue.Name = "LblMidCertificationCompleteValue"
        Me.LblMidCertificationCompleteValue.Size = New System.Drawing.Size(112, 16)
        Me.LblMidCertificationCompleteValue.TabIndex = 35
        Me.LblMidCertificationCompleteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMidcertificationCompleteText
        '
        Me.LblMidcertificationCompleteText.Location = New System.Drawing.Point(216, 40)
        Me.LblMidcertificationCompleteText.Name = "LblMidcertificationCompleteText"
        Me.LblMidcertificationCompleteText.Size = New System.Drawing.Size(141, 16)
        Me.LblMidcertificationCompleteText.TabIndex = 34
        Me.LblMidcertificationCompleteText.Text = "Mid-certification Complete"
        Me.LblMidcertificationCompleteText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCheckedOutVal
        '
        Me.lblCheckedOutVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCheckedOutVal.Location = New System.Drawing.Point(107, 84)
        Me.lblCheckedOutVal.Name = "lblCheckedOutVal"
        Me.lblCheckedOutVal.Size = New System.Drawing.Size(112, 16)
        Me.lblCheckedOutVal.TabIndex = 33
        Me.lblCheckedOutVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCheckedOut
        '
        Me.lblCheckedOut.Location = New System.Drawing.Point(3, 84)
        Me.lblCheckedOut.Name = "lblCheckedOut"
        Me.lblCheckedOut.Size = New System.Drawing.Size(101, 16)
        Me.lblCheckedOut.TabIndex = 32
        Me.lblCheckedOut.Text = "Checked Out"
        Me.lblCheckedOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNextAppointment
        '
        Me.lblNextAppointment.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNextAppointment.Location = New System.Drawing.Point(107, 40)
        Me.lblNextAppointment.Name = "lblNextAppointment"
        Me.lblNextAppointment.Size = New System.Drawing.Size(144, 16)
        Me.lblNextAppointment.TabIndex = 31
        Me.lblNextAppointment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Next Appointment"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephone
        '
        Me.lblTelephone.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTelephone.Location = New System.Drawing.Point(107, 56)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(112, 16)
        Me.lblTelephone.TabIndex = 29
        Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(40, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Telephone"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGenderValue
        '
        Me.lblGenderValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGenderValue.Location = New System.Drawing.Point(107, 24)
        Me.lblGenderValue.Name = "lblGenderValue"
        Me.lblGenderValue.Size = New System.Drawing.Size(112, 16)
        Me.lblGenderValue.TabIndex = 23
        Me.lblGenderValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTerminationReasonValue
        '
        Me.lblTerminationReasonValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTerminationReasonValue.Location = New System.Drawing.Point(360, 90)
        Me.lblTerminationReasonValue.Name = "lblTerminationReasonValue"
        Me.lblTerminationReasonValue.Size = New System.Drawing.Size(152, 32)
        Me.lblTerminationReasonValue.TabIndex = 25
        '
        'lblTerminationReasonText
        '
        Me.lblTerminationReasonText.Location = New System.Drawing.Point(245, 88)
        Me.lblTerminationReasonText.Name = "lblTerminationReasonText"
        Me.lblTerminationReasonText.Size = New System.Drawing.Size(112, 16)
        Me.lblTerminationReasonText.TabIndex = 24
        Me.lblTerminationReasonText.Text = "Termination Reason"
        Me.lblTerminationReasonText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCertificationEndValue
        '
        Me.lblCertificationEndValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCertificationEndValue.Location = New System.Drawing.Point(360, 57)
        Me.lblCertificationEndValue.Name = "lblCertificationEndValue"
        Me.lblCertificationEndValue.Size = New System.Drawing.Size(112, 16)
        Me.lblCertificationEndValue.TabIndex = 27
        Me.lblCertificationEndValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCertificationEndText
        '
        Me.lblCertificationEndText.Location = New System.Drawing.Point(245, 56)
        Me.lblCertificationEndText.Name = "lblCertificationEndText"
        Me.lblCertificationEndText.Size = New System.Drawing.Size(112, 16)
        Me.lblCertificationEndText.TabIndex = 26
        Me.lblCertificationEndText.Text = "Certification End"
        Me.lblCertificationEndText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCertificationEffectiveValue
        '
        Me.lblCertificationEffectiveValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCertificationEffectiveValue.Location = New System.Drawing.Point(360, 9)
        Me.lblCertificationEffectiveValue.Name = "lblCertificationEffectiveValue"
        Me.lblCertificationEffectiveValue.Size = New System.Drawing.Size(112, 16)
        Me.lblCertificationEffectiveValue.TabIndex = 25
        Me.lblCertificationEffectiveValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCertificationEffectiveText
        '
        Me.lblCertificationEffectiveText.Location = New System.Drawing.Point(245, 8)
        Me.lblCertificationEffectiveText.Name = "lblCertificationEffectiveText"
        Me.lblCertificationEffectiveText.Size = New System.Drawing.Size(112, 16)
        Me.lblCertificationEffectiveText.TabIndex = 24
        Me.lblCertificationEffectiveText.Text = "Certification Effective"
        Me.lblCertificationEffectiveText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTerminationDateValue
        '
        Me.lblTerminationDateValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTerminationDateValue.Location = New System.Drawing.Point(360, 73)
        Me.lblTerminationDateValue.Name = "lblTerminationDateValue"
        Me.lblTerminationDateValue.Size = New System.Drawing.Size(112, 16)
        Me.lblTerminationDateValue.TabIndex = 19
        Me.lblTerminationDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTerminationDateText
        '
        Me.lblTerminationDateText.Location = New System.Drawing.Point(261, 72)
        Me.lblTerminationDateText.Name = "lblTerminationDateText"
        Me.lblTerminationDateText.Size = New System.Drawing.Size(96, 16)
        Me.lblTerminationDateText.TabIndex = 18
        Me.lblTerminationDateText.Text = "Termination Date"
        Me.lblTerminationDateText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGenderText
        '
        Me.lblGenderText.Location = New System.Drawing.Point(17, 24)
        Me.lblGenderText.Name = "lblGenderText"
        Me.lblGenderText.Size = New System.Drawing.Size(87, 16)
        Me.lblGenderText.TabIndex = 22
        Me.lblGenderText.Text = "Gender"
        Me.lblGenderText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWicStatusValue
        '
        Me.lblWicStatusValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWicStatusValue.Location = New System.Drawing.Point(107, 8)
        Me.lblWicStatusValue.Name = "lblWicStatusValue"
        Me.lblWicStatusValue.Size = New System.Drawing.Size(137, 16)
        Me.lblWicStatusValue.TabIndex = 21
        Me.lblWicStatusValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWicCategoryText
        '
        Me.lblWicCategoryText.Location = New System.Drawing.Point(24, 8)
        Me.lblWicCategoryText.Name = "lblWicCategoryText"
        Me.lblWicCategoryText.Size = New System.Drawing.Size(80, 16)
        Me.lblWicCategoryText.TabIndex = 20
        Me.lblWicCategoryText.Text = "WIC Category"
        Me.lblWicCategoryText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpLastDateUse
        '
        Me.grpLastDateUse.Controls.Add(Me.lblLDTU)
        Me.grpLastDateUse.Controls.Add(Me.lblPFDTU)
        Me.grpLastDateUse.Controls.Add(Me.lblPFDTUValueTriMonthly)
        Me.grpLastDateUse.Controls.Add(Me.lblPFDTUValueBiMonthly)
        Me.grpLastDateUse.Controls.Add(Me.lblPFDTUValueMonthly)
        Me.grpLastDateUse.Controls.Add(Me.lblTriMonthlyCheckStatus)
        Me.grpLastDateUse.Controls.Add(Me.lblBiMonthlyCheckStatus)
        Me.grpLastDateUse.Controls.Add(Me.lblMonthlyCheckStatus)
        Me.grpLastDateUse.Controls.Add(Me.lblLastDateToUseValueTriMonthly)
        Me.grpLastDateUse.Controls.Add(Me.lblLastDateToUseValueBiMonthly)
        Me.grpLastDateUse.Controls.Add(Me.lblLastDateToUseValueMonthly)
        Me.grpLastDateUse.Controls.Add(Me.lblIssuanceFrequencyValue)
        Me.grpLastDateUse.Controls.Add(Me.lblIssuanceFrequencyText)
        Me.grpLastDateUse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpLastDateUse.Location = New System.Drawing.Point(537, 0)
        Me.grpLastDateUse.Name = "grpLastDateUse"
        Me.grpLastDateUse.Size = New System.Drawing.Size(248, 127)
        Me.grpLastDateUse.TabIndex = 26
        Me.grpLastDateUse.TabStop = False
        Me.grpLastDateUse.Text = "Benefit Set"
        '
        'lblLDTU
        '
        Me.lblLDTU.Location = New System.Drawing.Point(88, 16)
        Me.lblLDTU.Name = "lblLDTU"
        Me.lblLDTU.Size = New System.Drawing.Size(64, 16)
        Me.lblLDTU.TabIndex = 40
        Me.lblLDTU.Text = "LDTU"
        Me.lblLDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPFDTU
        '
        Me.lblPFDTU.Location = New System.Drawing.Point(8, 16)
        Me.lblPFDTU.Name = "lblPFDTU"
        Me.lblPFDTU.Size = New System.Drawing.Size(64, 16)
        Me.lblPFDTU.TabIndex = 39
        Me.lblPFDTU.Text = "PFDTU"
        Me.lblPFDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPFDTUValueTriMonthly
        '
        Me.lblPFDTUValueTriMonthly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPFDTUValueTriMonthly.Location = New System.Drawing.Point(8, 40)
        Me.lblPFDTUValueTriMonthly.Name = "lblPFDTUValueTriMonthly"
        Me.lblPFDTUValueTriMonthly.Size = New System.Drawing.Size(71, 16)
        Me.lblPFDTUValueTriMonthly.TabIndex = 38
        Me.lblPFDTUValueTriMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPFDTUValueBiMonthly
        '
        Me.lblPFDTUValueBiMonthly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPFDTUValueBiMonthly.Location = New System.Drawing.Point(8, 56)
        Me.lblPFDTUValueBiMonthly.Name = "lblPFDTUValueBiMonthly"
        Me.lblPFDTUValueBiMonthly.Size = New System.Drawing.Size(71, 16)
        Me.lblPFDTUValueBiMonthly.TabIndex = 37
        Me.lblPFDTUValueBiMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPFDTUValueMonthly
        '
        Me.lblPFDTUValueMonthly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPFDTUValueMonthly.Location = New System.Drawing.Point(8, 72)
        Me.lblPFDTUValueMonthly.Name = "lblPFDTUValueMonthly"
        Me.lblPFDTUValueMonthly.Size = New System.Drawing.Size(71, 16)
        Me.lblPFDTUValueMonthly.TabIndex = 36
        Me.lblPFDTUValueMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTriMonthlyCheckStatus
        '
        Me.lblTriMonthlyCheckStatus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTriMonthlyCheckStatus.Location = New System.Drawing.Point(170, 40)
        Me.lblTriMonthlyCheckStatus.Name = "lblTriMonthlyCheckStatus"
        Me.lblTriMonthlyCheckStatus.Size = New System.Drawing.Size(71, 16)
        Me.lblTriMonthlyCheckStatus.TabIndex = 35
        Me.lblTriMonthlyCheckStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBiMonthlyCheckStatus
        '
        Me.lblBiMonthlyCheckStatus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBiMonthlyCheckStatus.Location = New System.Drawing.Point(170, 56)
        Me.lblBiMonthlyCheckStatus.Name = "lblBiMonthlyCheckStatus"
        Me.lblBiMonthlyCheckStatus.Size = New System.Drawing.Size(71, 16)
        Me.lblBiMonthlyCheckStatus.TabIndex = 34
        Me.lblBiMonthlyCheckStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMonthlyCheckStatus
        '
        Me.lblMonthlyCheckStatus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMonthlyCheckStatus.Location = New System.Drawing.Point(170, 72)
        Me.lblMonthlyCheckStatus.Name = "lblMonthlyCheckStatus"
        Me.lblMonthlyCheckStatus.Size = New System.Drawing.Size(71, 16)
        Me.lblMonthlyCheckStatus.TabIndex = 33
        Me.lblMonthlyCheckStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastDateToUseValueTriMonthly
        '
        Me.lblLastDateToUseValueTriMonthly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastDateToUseValueTriMonthly.Location = New System.Drawing.Point(88, 40)
        Me.lblLastDateToUseValueTriMonthly.Name = "lblLastDateToUseValueTriMonthly"
        Me.lblLastDateToUseValueTriMonthly.Size = New System.Drawing.Size(71, 16)
        Me.lblLastDateToUseValueTriMonthly.TabIndex = 32
        Me.lblLastDateToUseValueTriMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastDateToUseValueBiMonthly
        '
        Me.lblLastDateToUseValueBiMonthly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastDateToUseValueBiMonthly.Location = New System.Drawing.Point(88, 56)
        Me.lblLastDateToUseValueBiMonthly.Name = "lblLastDateToUseValueBiMonthly"
        Me.lblLastDateToUseValueBiMonthly.Size = New System.Drawing.Size(71, 16)
        Me.lblLastDateToUseValueBiMonthly.TabIndex = 30
        Me.lblLastDateToUseValueBiMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastDateToUseValueMonthly
        '
        Me.lblLastDateToUseValueMonthly.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastDateToUseValueMonthly.Location = New System.Drawing.Point(88, 72)
        Me.lblLastDateToUseValueMonthly.Name = "lblLastDateToUseValueMonthly"
        Me.lblLastDateToUseValueMonthly.Size = New System.Drawing.Size(71, 16)
        Me.lblLastDateToUseValueMonthly.TabIndex = 1
        Me.lblLastDateToUseValueMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuanceFrequencyValue
        '
        Me.lblIssuanceFrequencyValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIssuanceFrequencyValue.Location = New System.Drawing.Point(170, 100)
        Me.lblIssuanceFrequencyValue.Name = "lblIssuanceFrequencyValue"
        Me.lblIssuanceFrequencyValue.Size = New System.Drawing.Size(67, 16)
        Me.lblIssuanceFrequencyValue.TabIndex = 28
        Me.lblIssuanceFrequencyValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuanceFrequencyText
        '
        Me.lblIssuanceFrequencyText.Location = New System.Drawing.Point(51, 100)
        Me.lblIssuanceFrequencyText.Name = "lblIssuanceFrequencyText"
        Me.lblIssuanceFrequencyText.Size = New System.Drawing.Size(111, 16)
        Me.lblIssuanceFrequencyText.TabIndex = 27
        Me.lblIssuanceFrequencyText.Text = "Issuance Frequency"
        Me.lblIssuanceFrequencyText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlHighRisk
        '
        Me.pnlHighRisk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHighRisk.BackColor = System.Drawing.Color.Yellow
        Me.pnlHighRisk.Location = New System.Drawing.Point(948, 568)
        Me.pnlHighRisk.Name = "pnlHighRisk"
        Me.pnlHighRisk.Size = New System.Drawing.Size(9, 10)
        Me.pnlHighRisk.TabIndex = 66
        Me.pnlHighRisk.Visible = False
        '
        'btnSaveKept
        '
        Me.btnSaveKept.Location = New System.Drawing.Point(176, 199)
        Me.btnSaveKept.Name = "btnSaveKept"
        Me.btnSaveKept.Size = New System.Drawing.Size(88, 23)
        Me.btnSaveKept.TabIndex = 18
        Me.btnSaveKept.Text = "&Update Kept"
        Me.btnSaveKept.Visible = False
        '
        'dgParticipantList
        '
        Me.dgParticipantList.AllowUserToAddRows = False
        Me.dgParticipantList.AllowUserToDeleteRows = False
        Me.dgParticipantList.AllowUserToResizeRows = False
        Me.dgParticipantList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgParticipantList.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgParticipantList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colONPREMISESDTTM, Me.colAppointmentID, Me.colAppointmentTime, Me.colAppointmentType, Me.colKept, Me.colExternalID, Me.ColSSN, Me.colSTATEWICID, Me.colHOUSEHOLDID, Me.colLASTNAME, Me.colFIRSTNAME, Me.colMIDDLEINITIAL, Me.colDATEOFBIRTH, Me.colWICSTATUS, Me.colGENDER, Me.colResource, Me.colAGENCYID, Me.colSERVICESITEID, Me.colAUTHREPLASTNAME, Me.colAUTHREPFIRSTNAME, Me.colAUTHREPMIDDLEINITIAL, Me.colDuplicateOf})
        Me.dgParticipantList.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgParticipantList.Location = New System.Drawing.Point(8, 239)
        Me.dgParticipantList.MultiSelect = False
        Me.dgParticipantList.Name = "dgParticipantList"
        Me.dgParticipantList.RowHeadersVisible = False
        Me.dgParticipantList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgParticipantList.Size = New System.Drawing.Size(925, 266)
        Me.dgParticipantList.StandardTab = True
        Me.dgParticipantList.TabIndex = 64
        '
        'colONPREMISESDTTM
        '
        Me.colONPREMISESDTTM.DataPropertyName = "OnPremisesDate"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colONPREMISESDTTM.DefaultCellStyle = DataGridViewCellStyle1
        Me.colONPREMISESDTTM.HeaderText = "On-site Time"
        Me.colONPREMISESDTTM.MinimumWidth = 50
        Me.colONPREMISESDTTM.Name = "colONPREMISESDTTM"
        Me.colONPREMISESDTTM.ReadOnly = True
        Me.colONPREMISESDTTM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colONPREMISESDTTM.Width = 125
        '
        'colAppointmentID
        '
        Me.colAppointmentID.DataPropertyName = "ApptId"
        Me.colAppointmentID.HeaderText = "ApptId"
        Me.colAppointmentID.Name = "colAppointmentID"
        Me.colAppointmentID.Visible = False
        '
        'colAppointmentTime
        '
        Me.colAppointmentTime.DataPropertyName = "AppointmentTime"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colAppointmentTime.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAppointmentTime.HeaderText = "Appointment Time"
        Me.colAppointmentTime.MinimumWidth = 70
        Me.colAppointmentTime.Name = "colAppointmentTime"
        Me.colAppointmentTime.ReadOnly = True
        '
        'colAppointmentType
        '
        Me.colAppointmentType.DataPropertyName = "ApptType"
        Me.colAppointmentType.HeaderText = "Appointment Type"
        Me.colAppointmentType.MinimumWidth = 70
        Me.colAppointmentType.Name = "colAppointmentType"
        Me.colAppointmentType.ReadOnly = True
        Me.colAppointmentType.Width = 200
        '
        'colKept
        '
        Me.colKept.DataPropertyName = "IsAppointmentKept"
        Me.colKept.FalseValue = "False"
        Me.colKept.HeaderText = "Kept"
        Me.colKept.MinimumWidth = 50
        Me.colKept.Name = "colKept"
        Me.colKept.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colKept.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colKept.TrueValue = "True"
        Me.colKept.Width = 60
        '
        'colExternalID
        '
        Me.colExternalID.DataPropertyName = "ExternalID"
        Me.colExternalID.HeaderText = "ExternalID"
        Me.colExternalID.MinimumWidth = 70
        Me.colExternalID.Name = "colExternalID"
        Me.colExternalID.ReadOnly = True
        '
        'ColSSN
        '
        Me.ColSSN.DataPropertyName = "SSN"
        Me.ColSSN.HeaderText = "SSN"
        Me.ColSSN.MinimumWidth = 50
        Me.ColSSN.Name = "ColSSN"
        Me.ColSSN.ReadOnly = True
        '
        'colSTATEWICID
        '
        Me.colSTATEWICID.DataPropertyName = "StateWicID"
        Me.colSTATEWICID.HeaderText = "State WIC ID"
        Me.colSTATEWICID.MinimumWidth = 70
        Me.colSTATEWICID.Name = "colSTATEWICID"
        Me.colSTATEWICID.ReadOnly = True
        Me.colSTATEWICID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSTATEWICID.Width = 90
        '
        'colHOUSEHOLDID
        '
        Me.colHOUSEHOLDID.DataPropertyName = "HouseholdId"
        Me.colHOUSEHOLDID.HeaderText = "Household ID"
        Me.colHOUSEHOLDID.MinimumWidth = 70
        Me.colHOUSEHOLDID.Name = "colHOUSEHOLDID"
        Me.colHOUSEHOLDID.ReadOnly = True
        Me.colHOUSEHOLDID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colHOUSEHOLDID.Width = 90
        '
        'colLASTNAME
        '
        Me.colLASTNAME.DataPropertyName = "LastName"
        Me.colLASTNAME.HeaderText = "Last Name"
        Me.colLASTNAME.MinimumWidth = 70
        Me.colLASTNAME.Name = "colLASTNAME"
        Me.colLASTNAME.ReadOnly = True
        Me.colLASTNAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLASTNAME.Width = 200
        '
        'colFIRSTNAME
        '
        Me.colFIRSTNAME.DataPropertyName = "FirstName"
        Me.colFIRSTNAME.HeaderText = "First Name"
        Me.colFIRSTNAME.MinimumWidth = 70
        Me.colFIRSTNAME.Name = "colFIRSTNAME"
        Me.colFIRSTNAME.ReadOnly = True
        Me.colFIRSTNAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFIRSTNAME.Width = 120
        '
        'colMIDDLEINITIAL
        '
        Me.colMIDDLEINITIAL.DataPropertyName = "MiddleInitial"
        Me.colMIDDLEINITIAL.HeaderText = "MI"
        Me.colMIDDLEINITIAL.MinimumWidth = 40
        Me.colMIDDLEINITIAL.Name = "colMIDDLEINITIAL"
        Me.colMIDDLEINITIAL.ReadOnly = True
        Me.colMIDDLEINITIAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colMIDDLEINITIAL.Width = 50
        '
        'colDATEOFBIRTH
        '
        Me.colDATEOFBIRTH.DataPropertyName = "DateOfBirth"
        Me.colDATEOFBIRTH.HeaderText = "Date of Birth"
        Me.colDATEOFBIRTH.MinimumWidth = 70
        Me.colDATEOFBIRTH.Name = "colDATEOFBIRTH"
        Me.colDATEOFBIRTH.ReadOnly = True
        Me.colDATEOFBIRTH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDATEOFBIRTH.Width = 80
        '
        'colWICSTATUS
        '
        Me.colWICSTATUS.DataPropertyName = "WICSTATUS"
        Me.colWICSTATUS.HeaderText = "WIC Category"
        Me.colWICSTATUS.MinimumWidth = 70
        Me.colWICSTATUS.Name = "colWICSTATUS"
        Me.colWICSTATUS.ReadOnly = True
        Me.colWICSTATUS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colWICSTATUS.Width = 140
        '
        'colGENDER
        '
        Me.colGENDER.DataPropertyName = "GENDER"
        Me.colGENDER.HeaderText = "Gender"
        Me.colGENDER.MinimumWidth = 50
        Me.colGENDER.Name = "colGENDER"
        Me.colGENDER.ReadOnly = True
        Me.colGENDER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colGENDER.Width = 50
        '
        'colResource
        '
        Me.colResource.DataPropertyName = "Resource"
        Me.colResource.HeaderText = "Resource"
        Me.colResource.MinimumWidth = 70
        Me.colResource.Name = "colResource"
        '
        'colAGENCYID
        '
        Me.colAGENCYID.DataPropertyName = "AGENCYID"
        Me.colAGENCYID.HeaderText = "Agency Number"
        Me.colAGENCYID.MinimumWidth = 70
        Me.colAGENCYID.Name = "colAGENCYID"
        Me.colAGENCYID.ReadOnly = True
        Me.colAGENCYID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colSERVICESITEID
        '
        Me.colSERVICESITEID.DataPropertyName = "ClinicID"
        Me.colSERVICESITEID.HeaderText = "Clinic Number"
        Me.colSERVICESITEID.MinimumWidth = 70
        Me.colSERVICESITEID.Name = "colSERVICESITEID"
        Me.colSERVICESITEID.ReadOnly = True
        Me.colSERVICESITEID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSERVICESITEID.Width = 82
        '
        'colAUTHREPLASTNAME
        '
        Me.colAUTHREPLASTNAME.DataPropertyName = "AUTHREPLASTNAME"
        Me.colAUTHREPLASTNAME.HeaderText = "Auth Rep Last Name"
        Me.colAUTHREPLASTNAME.MinimumWidth = 80
        Me.colAUTHREPLASTNAME.Name = "colAUTHREPLASTNAME"
        Me.colAUTHREPLASTNAME.ReadOnly = True
        Me.colAUTHREPLASTNAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAUTHREPLASTNAME.Width = 140
        '
        'colAUTHREPFIRSTNAME
        '
        Me.colAUTHREPFIRSTNAME.DataPropertyName = "AUTHREPFIRSTNAME"
        Me.colAUTHREPFIRSTNAME.HeaderText = "Auth Rep First Name"
        Me.colAUTHREPFIRSTNAME.MinimumWidth = 80
        Me.colAUTHREPFIRSTNAME.Name = "colAUTHREPFIRSTNAME"
        Me.colAUTHREPFIRSTNAME.ReadOnly = True
        Me.colAUTHREPFIRSTNAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAUTHREPFIRSTNAME.Width = 120
        '
        'colAUTHREPMIDDLEINITIAL
        '
        Me.colAUTHREPMIDDLEINITIAL.DataPropertyName = "AUTHREPMIDDLEINITIAL"
        Me.colAUTHREPMIDDLEINITIAL.HeaderText = "Auth Rep MI"
        Me.colAUTHREPMIDDLEINITIAL.MinimumWidth = 70
        Me.colAUTHREPMIDDLEINITIAL.Name = "colAUTHREPMIDDLEINITIAL"
        Me.colAUTHREPMIDDLEINITIAL.ReadOnly = True
        Me.colAUTHREPMIDDLEINITIAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAUTHREPMIDDLEINITIAL.Width = 80
        '
        'colDuplicateOf
        '
        Me.colDuplicateOf.DataPropertyName = "DuplicateOf"
        Me.colDuplicateOf.HeaderText = "Duplicate Of"
        Me.colDuplicateOf.Name = "colDuplicateOf"
        Me.colDuplicateOf.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "OnPremisesDate"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "On-site Time"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ApptId"
        Me.DataGridViewTextBoxColumn2.HeaderText = "ApptId"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "AppointmentTime"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "Appointment Time"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ApptType"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Appointment Type"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "IsAppointmentKept"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "False"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Kept"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.TrueValue = "True"
        Me.DataGridViewCheckBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ExternalID"
        Me.DataGridViewTextBoxColumn5.HeaderText = "ExternalID"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "SSN"
        Me.DataGridViewTextBoxColumn6.HeaderText = "SSN"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "StateWicID"
        Me.DataGridViewTextBoxColumn7.HeaderText = "State WIC ID"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.Width = 90
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "HouseholdId"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Household ID"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.Width = 90
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "LastName"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Last Name"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "FirstName"
        Me.DataGridViewTextBoxColumn10.HeaderText = "First Name"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.Width = 120
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "MiddleInitial"
        Me.DataGridViewTextBoxColumn11.HeaderText = "MI"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.Width = 20
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "DateOfBirth"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Date of Birth"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "WICSTATUS"
        Me.DataGridViewTextBoxColumn13.HeaderText = "WIC Category"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn13.Width = 140
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "GENDER"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Gender"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Resource"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Resource"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "AGENCYID"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Agency Number"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "ClinicID"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Clinic Number"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn17.Width = 82
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "AUTHREPLASTNAME"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Auth Rep Last Name"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn18.Width = 140
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "AUTHREPFIRSTNAME"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Auth Rep First Name"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn19.Width = 120
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "AUTHREPMIDDLEINITIAL"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Auth Rep MI"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn20.Width = 80
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "DuplicateOf"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Duplicate Of"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'grpStateWicID
        '
        Me.grpStateWicID.Controls.Add(Me.umeStateWicID)
        Me.grpStateWicID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStateWicID.Location = New System.Drawing.Point(168, 48)
        Me.grpStateWicID.Name = "grpStateWicID"
        Me.grpStateWicID.Size = New System.Drawing.Size(104, 40)
        Me.grpStateWicID.TabIndex = 6
        Me.grpStateWicID.TabStop = False
        '
        'umeStateWicID
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeStateWicID.Appearance = Appearance1
        Me.umeStateWicID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeStateWicID.InputMask = ">aaaaaaaa"
        Me.umeStateWicID.Location = New System.Drawing.Point(8, 16)
        Me.umeStateWicID.Name = "umeStateWicID"
        Me.umeStateWicID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStateWicID.Size = New System.Drawing.Size(88, 20)
        Me.umeStateWicID.TabIndex = 6
        Me.umeStateWicID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeStateWicID.Tag = "StateWicId"
        '
        'grpWheretoSearch
        '
        Me.grpWheretoSearch.Controls.Add(Me.radExternalData)
        Me.grpWheretoSearch.Controls.Add(Me.radAppointmentsForToday)
        Me.grpWheretoSearch.Controls.Add(Me.radStatewide)
        Me.grpWheretoSearch.Controls.Add(Me.radLocal)
        Me.grpWheretoSearch.Controls.Add(Me.radAgency)
        Me.grpWheretoSearch.Controls.Add(Me.radOnSite)
        Me.grpWheretoSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWheretoSearch.Location = New System.Drawing.Point(8, 48)
        Me.grpWheretoSearch.Name = "grpWheretoSearch"
        Me.grpWheretoSearch.Size = New System.Drawing.Size(152, 139)
        Me.grpWheretoSearch.TabIndex = 0
        Me.grpWheretoSearch.TabStop = False
        Me.grpWheretoSearch.Text = "Where to Search"
        '
        'radExternalData
        '
        Me.radExternalData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radExternalData.Location = New System.Drawing.Point(8, 111)
        Me.radExternalData.Name = "radExternalData"
        Me.radExternalData.Size = New System.Drawing.Size(136, 20)
        Me.radExternalData.TabIndex = 6
        Me.radExternalData.TabStop = True
        Me.radExternalData.Text = "External Data"
        '
        'radAppointmentsForToday
        '
        Me.radAppointmentsForToday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAppointmentsForToday.Location = New System.Drawing.Point(8, 16)
        Me.radAppointmentsForToday.Name = "radAppointmentsForToday"
        Me.radAppointmentsForToday.Size = New System.Drawing.Size(136, 20)
        Me.radAppointmentsForToday.TabIndex = 1
        Me.radAppointmentsForToday.TabStop = True
        Me.radAppointmentsForToday.Text = "Appointments for Today"
        '
        'radStatewide
        '
        Me.radStatewide.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radStatewide.Location = New System.Drawing.Point(8, 94)
        Me.radStatewide.Name = "radStatewide"
        Me.radStatewide.Size = New System.Drawing.Size(88, 15)
        Me.radStatewide.TabIndex = 5
        Me.radStatewide.TabStop = True
        Me.radStatewide.Text = "Statewide"
        '
        'radLocal
        '
        Me.radLocal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radLocal.Location = New System.Drawing.Point(8, 54)
        Me.radLocal.Name = "radLocal"
        Me.radLocal.Size = New System.Drawing.Size(72, 20)
        Me.radLocal.TabIndex = 3
        Me.radLocal.TabStop = True
        Me.radLocal.Text = "Clinic"
        '
        'radAgency
        '
        Me.radAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAgency.Location = New System.Drawing.Point(8, 73)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.Size = New System.Drawing.Size(72, 20)
        Me.radAgency.TabIndex = 4
        Me.radAgency.TabStop = True
        Me.radAgency.Text = "Agency"
        '
        'radOnSite
        '
        Me.radOnSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radOnSite.Location = New System.Drawing.Point(8, 35)
        Me.radOnSite.Name = "radOnSite"
        Me.radOnSite.Size = New System.Drawing.Size(64, 20)
        Me.radOnSite.TabIndex = 2
        Me.radOnSite.TabStop = True
        Me.radOnSite.Text = "On-site"
        '
        'grpDemographics
        '
        Me.grpDemographics.Controls.Add(Me.grpAuthRep)
        Me.grpDemographics.Controls.Add(Me.grpParticipant)
        Me.grpDemographics.Controls.Add(Me.cboAgency)
        Me.grpDemographics.Controls.Add(Me.lblAgency)
        Me.grpDemographics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDemographics.Location = New System.Drawing.Point(280, 48)
        Me.grpDemographics.Name = "grpDemographics"
        Me.grpDemographics.Size = New System.Drawing.Size(595, 175)
        Me.grpDemographics.TabIndex = 9
        Me.grpDemographics.TabStop = False
        '
        'grpAuthRep
        '
        Me.grpAuthRep.Controls.Add(Me.txtAuthRepMiddleInitial)
        Me.grpAuthRep.Controls.Add(Me.Label5)
        Me.grpAuthRep.Controls.Add(Me.txtAuthRepFirstName)
        Me.grpAuthRep.Controls.Add(Me.Label3)
        Me.grpAuthRep.Controls.Add(Me.txtAuthRepLastName)
        Me.grpAuthRep.Controls.Add(Me.Label1)
        Me.grpAuthRep.Location = New System.Drawing.Point(8, 95)
        Me.grpAuthRep.Name = "grpAuthRep"
        Me.grpAuthRep.Size = New System.Drawing.Size(581, 45)
        Me.grpAuthRep.TabIndex = 58
        Me.grpAuthRep.TabStop = False
        Me.grpAuthRep.Text = "Authorized Representative"
        '
        'txtAuthRepMiddleInitial
        '
        Me.txtAuthRepMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepMiddleInitial.Location = New System.Drawing.Point(547, 19)
        Me.txtAuthRepMiddleInitial.MaxLength = 1
        Me.txtAuthRepMiddleInitial.Name = "txtAuthRepMiddleInitial"
        Me.txtAuthRepMiddleInitial.Size = New System.Drawing.Size(24, 20)
        Me.txtAuthRepMiddleInitial.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(521, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "MI"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAuthRepFirstName
        '
        Me.txtAuthRepFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepFirstName.Location = New System.Drawing.Point(373, 19)
        Me.txtAuthRepFirstName.MaxLength = 20
        Me.txtAuthRepFirstName.Name = "txtAuthRepFirstName"
        Me.txtAuthRepFirstName.Size = New System.Drawing.Size(142, 20)
        Me.txtAuthRepFirstName.TabIndex = 12
        Me.txtAuthRepFirstName.Tag = "AuthRepFirstName"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(310, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 23)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "First Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAuthRepLastName
        '
        Me.txtAuthRepLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepLastName.Location = New System.Drawing.Point(75, 19)
        Me.txtAuthRepLastName.MaxLength = 25
        Me.txtAuthRepLastName.Name = "txtAuthRepLastName"
        Me.txtAuthRepLastName.Size = New System.Drawing.Size(227, 20)
        Me.txtAuthRepLastName.TabIndex = 11
        Me.txtAuthRepLastName.Tag = "AuthRepLastName"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 23)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Last Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpParticipant
        '
        Me.grpParticipant.Controls.Add(Me.lblLastName)
        Me.grpParticipant.Controls.Add(Me.umeSocialSecurityNumber)
        Me.grpParticipant.Controls.Add(Me.lblSocialSecurityNumber)
        Me.grpParticipant.Controls.Add(Me.txtLastName)
        Me.grpParticipant.Controls.Add(Me.lblDOB)
        Me.grpParticipant.Controls.Add(Me.uccDateOfBirth)
        Me.grpParticipant.Controls.Add(Me.txtMiddleInitial)
        Me.grpParticipant.Controls.Add(Me.lblMI)
        Me.grpParticipant.Controls.Add(Me.lblFirstName)
        Me.grpParticipant.Controls.Add(Me.txtFirstName)
        Me.grpParticipant.Location = New System.Drawing.Point(8, 19)
        Me.grpParticipant.Name = "grpParticipant"
        Me.grpParticipant.Size = New System.Drawing.Size(581, 72)
        Me.grpParticipant.TabIndex = 57
        Me.grpParticipant.TabStop = False
        Me.grpParticipant.Text = "Participant"
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(10, 14)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(60, 23)
        Me.lblLastName.TabIndex = 48
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeSocialSecurityNumber
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeSocialSecurityNumber.Appearance = Appearance2
        Me.umeSocialSecurityNumber.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeSocialSecurityNumber.InputMask = "999-99-9999"
        Me.umeSocialSecurityNumber.Location = New System.Drawing.Point(373, 43)
        Me.umeSocialSecurityNumber.Name = "umeSocialSecurityNumber"
        Me.umeSocialSecurityNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSocialSecurityNumber.Size = New System.Drawing.Size(86, 20)
        Me.umeSocialSecurityNumber.TabIndex = 10
        Me.umeSocialSecurityNumber.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeSocialSecurityNumber.Tag = "SSN"
        Me.umeSocialSecurityNumber.Text = "--"
        '
        'lblSocialSecurityNumber
        '
        Me.lblSocialSecurityNumber.Location = New System.Drawing.Point(330, 41)
        Me.lblSocialSecurityNumber.Name = "lblSocialSecurityNumber"
        Me.lblSocialSecurityNumber.Size = New System.Drawing.Size(40, 23)
        Me.lblSocialSecurityNumber.TabIndex = 56
        Me.lblSocialSecurityNumber.Text = "SSN"
        Me.lblSocialSecurityNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(75, 16)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(227, 20)
        Me.txtLastName.TabIndex = 6
        Me.txtLastName.Tag = "LastName"
        '
        'lblDOB
        '
        Me.lblDOB.Location = New System.Drawing.Point(3, 41)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(68, 23)
        Me.lblDOB.TabIndex = 41
        Me.lblDOB.Text = "Date of Birth"
        Me.lblDOB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateOfBirth
        '
        Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfBirth.DateButtons.Add(CalendarCombo_DateButton1)
        Me.uccDateOfBirth.Format = "MM/dd/yyyy"
        Me.uccDateOfBirth.Location = New System.Drawing.Point(75, 43)
        Me.uccDateOfBirth.Name = "uccDateOfBirth"
        Me.uccDateOfBirth.NonAutoSizeHeight = 24
        Me.uccDateOfBirth.NullDateLabel = ""
        Me.uccDateOfBirth.Size = New System.Drawing.Size(86, 21)
        Me.uccDateOfBirth.TabIndex = 9
        Me.uccDateOfBirth.Tag = "DateOfBirth"
        Me.uccDateOfBirth.Value = resources.GetObject("uccDateOfBirth.Value")
        '
        'txtMiddleInitial
        '
        Me.txtMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleInitial.Location = New System.Drawing.Point(547, 16)
        Me.txtMiddleInitial.MaxLength = 1
        Me.txtMiddleInitial.Name = "txtMiddleInitial"
        Me.txtMiddleInitial.Size = New System.Drawing.Size(24, 20)
        Me.txtMiddleInitial.TabIndex = 8
        '
        'lblMI
        '
        Me.lblMI.Location = New System.Drawing.Point(521, 14)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(22, 23)
        Me.lblMI.TabIndex = 42
        Me.lblMI.Text = "MI"
        Me.lblMI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(310, 14)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(60, 23)
        Me.lblFirstName.TabIndex = 39
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(373, 16)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(142, 20)
        Me.txtFirstName.TabIndex = 7
        Me.txtFirstName.Tag = "FirstName"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(83, 147)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(498, 21)
        Me.cboAgency.TabIndex = 14
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(29, 145)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(47, 23)
        Me.lblAgency.TabIndex = 46
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHouseholdID
        '
        Me.grpHouseholdID.Controls.Add(Me.umeHouseholdID)
        Me.grpHouseholdID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdID.Location = New System.Drawing.Point(168, 97)
        Me.grpHouseholdID.Name = "grpHouseholdID"
        Me.grpHouseholdID.Size = New System.Drawing.Size(104, 40)
        Me.grpHouseholdID.TabIndex = 7
        Me.grpHouseholdID.TabStop = False
        '
        'umeHouseholdID
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeHouseholdID.Appearance = Appearance3
        Me.umeHouseholdID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeHouseholdID.InputMask = ">aaaaaaaa"
        Me.umeHouseholdID.Location = New System.Drawing.Point(8, 16)
        Me.umeHouseholdID.Name = "umeHouseholdID"
        Me.umeHouseholdID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHouseholdID.Size = New System.Drawing.Size(88, 20)
        Me.umeHouseholdID.TabIndex = 8
        Me.umeHouseholdID.Tag = "HouseholdId"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.umePAN)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(168, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 40)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'umePAN
        '
        Appearance4.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance4.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umePAN.Appearance = Appearance4
        Me.umePAN.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umePAN.Enabled = False
        Me.umePAN.InputMask = "9999999999999999"
        Me.umePAN.Location = New System.Drawing.Point(8, 16)
        Me.umePAN.Name = "umePAN"
        Me.umePAN.PadChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.umePAN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePAN.Size = New System.Drawing.Size(88, 20)
        Me.umePAN.TabIndex = 8
        Me.umePAN.Tag = "PAN"
        Me.umePAN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmParticipantList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(973, 675)
        Me.Controls.Add(Me.dgParticipantList)
        Me.Controls.Add(Me.pnlParticipantDetails)
        Me.Controls.Add(Me.pnlHighRisk)
        Me.Controls.Add(Me.rbPAN)
        Me.Controls.Add(Me.btnSaveKept)
        Me.Controls.Add(Me.cboProgram)
        Me.Controls.Add(Me.lblProgram)
        Me.Controls.Add(Me.tbParticipantList)
        Me.Controls.Add(Me.radStateWicID)
        Me.Controls.Add(Me.grpStateWicID)
        Me.Controls.Add(Me.grpWheretoSearch)
        Me.Controls.Add(Me.radDemographics)
        Me.Controls.Add(Me.grpDemographics)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.sbParticipantList)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnShowHideDetails)
        Me.Controls.Add(Me.radHouseholdID)
        Me.Controls.Add(Me.grpHouseholdID)
        Me.Controls.Add(Me.GroupBox1)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.KeyPreview = True
        Me.Menu = Me.mnuParticipantList
        Me.Name = "frmParticipantList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = InitialWindowTitle
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpCurrentDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlParticipantDetails.ResumeLayout(False)
        Me.grpLastDateUse.ResumeLayout(False)
        CType(Me.dgParticipantList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStateWicID.ResumeLayout(False)
        Me.grpStateWicID.PerformLayout()
        Me.grpWheretoSearch.ResumeLayout(False)
        Me.grpDemographics.ResumeLayout(False)
        Me.grpAuthRep.ResumeLayout(False)
        Me.grpAuthRep.PerformLayout()
        Me.grpParticipant.ResumeLayout(False)
        Me.grpParticipant.PerformLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHouseholdID.ResumeLayout(False)
        Me.grpHouseholdID.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
