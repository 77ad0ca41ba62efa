Imports Infragistics.Win.UltraWinTabControl
Imports Microsoft.Win32
Imports WIC.Common.Constants
Imports WIC.Windows
Imports WIC.Windows.Common

Partial Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _appReader As New System.Configuration.AppSettingsReader
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab13 = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.upcDemographics = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlDemographics = New WIC.Windows.Participant.ctlDemographics
        Me.upcImmunization = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlImmunizations = New WIC.Windows.Participant.CtlImmunizations
        Me.upcHeightWeightBlood = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlHtWtBlood = New WIC.Windows.Participant.ctlHtWtBlood
        Me.upcFoodPrescription = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlFoodPrescription = New WIC.Windows.Participant.ctlFoodPrescription
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox2 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.upcRiskFactors = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlRiskFactors = New System.Windows.Forms.Panel
        Me.btnAssignRiskFactors = New System.Windows.Forms.Button
        Me.ctlRiskFactors = New WIC.Windows.Participant.ctlRiskFactors
        Me.upcVena = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlVenaContacts = New WIC.Windows.Participant.ctlInterviewAgencyTab
        Me.upcHealthInformation = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlHealthInformation = New WIC.Windows.Participant.ctlHealthInformation
        Me.upcNutritionEducation = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ctlNutritionContact = New WIC.Windows.Participant.ctlNutritionContact
        Me.GroupBox7 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox8 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.upcReferrals = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ctlReferrals = New WIC.Windows.Participant.ctlReferrals
        Me.upcIncomeHistory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.umeIncomeCalculator = New Infragistics.Win.Misc.UltraButton
        Me.ctlIncomeHistory = New WIC.Windows.Participant.ctlIncomeHistory
        Me.lblAddIcome = New System.Windows.Forms.Label
        Me.upcChecksHistory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlFIHistory = New WIC.Windows.Participant.ctlFIHistory
        Me.upcAppointments = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlAppointments = New WIC.Windows.Calendar.ctlAppointments
        Me.upcCertificationHistory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlCertificationHistory = New WIC.Windows.Participant.ctlCertificationHistory
        Me.imgLstRiskFactorsTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.imgLstFoodPrescriptionTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.imgNutritionEduContactsTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.imgLstChecksTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuParticipantFolder = New System.Windows.Forms.MainMenu(Me.components)
        Me.miFile = New System.Windows.Forms.MenuItem
        Me.miParticipantSearch = New System.Windows.Forms.MenuItem
        Me.miWaitingList = New System.Windows.Forms.MenuItem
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
        Me.miSeparator = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.miParticipantActivities = New System.Windows.Forms.MenuItem
        Me.miToggleParticipantOnsite = New System.Windows.Forms.MenuItem
        Me.miScheduleAppointment = New System.Windows.Forms.MenuItem
        Me.miPrintParticipantAppointmentSchedule = New System.Windows.Forms.MenuItem
        Me.miCertificationSeparator = New System.Windows.Forms.MenuItem
        Me.miBreastfeeding = New System.Windows.Forms.MenuItem
        Me.miItemIssuanceHistory = New System.Windows.Forms.MenuItem
        Me.miIssueBreastfeedingItems = New System.Windows.Forms.MenuItem
        Me.miBreastfeedingPeerCounselorContacts = New System.Windows.Forms.MenuItem
        Me.miManageBFInventory = New System.Windows.Forms.MenuItem
        Me.miManufacturerList = New System.Windows.Forms.MenuItem
        Me.miManufacturerBrandList = New System.Windows.Forms.MenuItem
        Me.miBrandType = New System.Windows.Forms.MenuItem
        Me.miProductList = New System.Windows.Forms.MenuItem
        Me.miBFInventoryReports = New System.Windows.Forms.MenuItem
        Me.miChangeHouseholdIdSeparator = New System.Windows.Forms.MenuItem
        Me.miChangeHouseholdId = New System.Windows.Forms.MenuItem
        Me.miReviewCpaDeterminedFollowupInformation = New System.Windows.Forms.MenuItem
        Me.miGeneratePendingTerminateNotice = New System.Windows.Forms.MenuItem
        Me.miGenerateNoticetoPBFMom = New System.Windows.Forms.MenuItem
        Me.miManuallyTerminateParticipant = New System.Windows.Forms.MenuItem
        Me.miReinstateTerminatedParticipant = New System.Windows.Forms.MenuItem
        Me.miProduceVocDocument = New System.Windows.Forms.MenuItem
        Me.miVocDocumentSeparator = New System.Windows.Forms.MenuItem
        Me.miWorkWithAnotherHouseholdMember = New System.Windows.Forms.MenuItem
        Me.miManageNotes = New System.Windows.Forms.MenuItem
        Me.miManageAlerts = New System.Windows.Forms.MenuItem
        Me.miPrintParticipantSummary = New System.Windows.Forms.MenuItem
        Me.miCloseParticipantFolder = New System.Windows.Forms.MenuItem
        Me.miCertifications = New System.Windows.Forms.MenuItem
        Me.miCertification = New System.Windows.Forms.MenuItem
        Me.miAssignRiskFactors = New System.Windows.Forms.MenuItem
        Me.miAssignVOCRiskFactors = New System.Windows.Forms.MenuItem
        Me.miVocCertification = New System.Windows.Forms.MenuItem
        Me.miMidCertificationAssessment = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.miRemoveIncompleteCert = New System.Windows.Forms.MenuItem
        Me.miRemoveMidCert = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.miPrintCertificationNotice = New System.Windows.Forms.MenuItem
        Me.miCheckManagement = New System.Windows.Forms.MenuItem
        Me.miIssueChecks = New System.Windows.Forms.MenuItem
        Me.miVoidChecks = New System.Windows.Forms.MenuItem
        Me.miMarkChecksAsLostStolen = New System.Windows.Forms.MenuItem
        Me.miReprintChecksForCustodyChange = New System.Windows.Forms.MenuItem
        Me.miAddReplaceSetOfChecks = New System.Windows.Forms.MenuItem
        Me.miAddEBTSet = New System.Windows.Forms.MenuItem
        Me.miEBTHHDemo = New System.Windows.Forms.MenuItem
        Me.miPrintEBTAcctBal = New System.Windows.Forms.MenuItem
        Me.miEBTCardHist = New System.Windows.Forms.MenuItem
        Me.miEBTTransHist = New System.Windows.Forms.MenuItem
        Me.miFoodAdjustmentWizard = New System.Windows.Forms.MenuItem
        Me.miCardDiagnostics = New System.Windows.Forms.MenuItem
        Me.miDocumentImaging = New System.Windows.Forms.MenuItem
        Me.miScanDocument = New System.Windows.Forms.MenuItem
        Me.miViewScannedDocuments = New System.Windows.Forms.MenuItem
        Me.miHelp = New System.Windows.Forms.MenuItem
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.miWicHelpTopics = New System.Windows.Forms.MenuItem
        Me.miAboutWic = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.sbParticipantFolder = New System.Windows.Forms.StatusBar
        Me.sbpStatus = New System.Windows.Forms.StatusBarPanel
        Me.sbpCurrentDateTime = New System.Windows.Forms.StatusBarPanel
        Me.tbCommon = New System.Windows.Forms.ToolBar
        Me.tbbParticipantSearch = New System.Windows.Forms.ToolBarButton
        Me.tbbWaitingList = New System.Windows.Forms.ToolBarButton
        Me.tbbSystemOutputs = New System.Windows.Forms.ToolBarButton
        Me.tbbSystemTools = New System.Windows.Forms.ToolBarButton
        Me.tbbManageAlerts = New System.Windows.Forms.ToolBarButton
        Me.tbbManageNotes = New System.Windows.Forms.ToolBarButton
        Me.tbbExit = New System.Windows.Forms.ToolBarButton
        Me.tbParticipantFolder = New System.Windows.Forms.ToolBar
        Me.tbbToggleApplicantParticipantOnsite = New System.Windows.Forms.ToolBarButton
        Me.tbbScheduleParticipantAppointment = New System.Windows.Forms.ToolBarButton
        Me.tbbCertification = New System.Windows.Forms.ToolBarButton
        Me.tbbIssueChecks = New System.Windows.Forms.ToolBarButton
        Me.tbbPrintSummary = New System.Windows.Forms.ToolBarButton
        Me.tbbMidCertificationAssessment = New System.Windows.Forms.ToolBarButton
        Me.tbbCloseParticipantFolder = New System.Windows.Forms.ToolBarButton
        Me.tbExit = New System.Windows.Forms.ToolBar
        Me.ParticipantFolderTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.utcParticipantFolder = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.uscPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GroupBox11 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox9 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox10 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox16 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox12 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.LocalBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.upcDemographics.SuspendLayout()
        Me.upcImmunization.SuspendLayout()
        Me.upcHeightWeightBlood.SuspendLayout()
        Me.upcFoodPrescription.SuspendLayout()
        Me.CtlFoodPrescription.SuspendLayout()
        Me.upcRiskFactors.SuspendLayout()
        Me.pnlRiskFactors.SuspendLayout()
        Me.upcVena.SuspendLayout()
        Me.upcHealthInformation.SuspendLayout()
        Me.upcNutritionEducation.SuspendLayout()
        Me.ctlNutritionContact.SuspendLayout()
        Me.upcReferrals.SuspendLayout()
        Me.upcIncomeHistory.SuspendLayout()
        Me.upcChecksHistory.SuspendLayout()
        Me.upcAppointments.SuspendLayout()
        Me.upcCertificationHistory.SuspendLayout()
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpCurrentDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcParticipantFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcParticipantFolder.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'upcDemographics
        '
        Me.upcDemographics.Controls.Add(Me.CtlDemographics)
        Me.upcDemographics.Location = New System.Drawing.Point(1, 63)
        Me.upcDemographics.Name = "upcDemographics"
        Me.upcDemographics.Size = New System.Drawing.Size(775, 548)
        '
        'CtlDemographics
        '
        Me.CtlDemographics.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlDemographics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlDemographics.EbtHouseholdAccount = Nothing
        Me.CtlDemographics.InitialContact = Nothing
        Me.CtlDemographics.IsEnabled = True
        Me.CtlDemographics.IsIncomeChanged = False
        Me.CtlDemographics.IsIncomeEligible = False
        Me.CtlDemographics.IsViewOnly = True
        Me.CtlDemographics.Location = New System.Drawing.Point(0, 0)
        Me.CtlDemographics.MiEBTHHDemoClicked = False
        Me.CtlDemographics.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlDemographics.Name = "CtlDemographics"
        Me.CtlDemographics.OriginalParticipant = Nothing
        Me.CtlDemographics.Participant = Nothing
        Me.CtlDemographics.Size = New System.Drawing.Size(775, 548)
        Me.CtlDemographics.StaffID = ""
        Me.CtlDemographics.StaffMember = Nothing
        Me.CtlDemographics.TabIndex = 0
        '
        'upcImmunization
        '
        Me.upcImmunization.Controls.Add(Me.CtlImmunizations)
        Me.upcImmunization.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcImmunization.Name = "upcImmunization"
        Me.upcImmunization.Size = New System.Drawing.Size(775, 548)
        '
        'CtlImmunizations
        '
        Me.CtlImmunizations.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlImmunizations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlImmunizations.IsEnabled = True
        Me.CtlImmunizations.IsViewOnly = False
        Me.CtlImmunizations.Location = New System.Drawing.Point(0, 0)
        Me.CtlImmunizations.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlImmunizations.Name = "CtlImmunizations"
        Me.CtlImmunizations.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.CtlImmunizations.Participant = Nothing
        Me.CtlImmunizations.Size = New System.Drawing.Size(775, 548)
        Me.CtlImmunizations.StaffMember = Nothing
        Me.CtlImmunizations.TabIndex = 1
        '
        'upcHeightWeightBlood
        '
        Me.upcHeightWeightBlood.Controls.Add(Me.CtlHtWtBlood)
        Me.upcHeightWeightBlood.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcHeightWeightBlood.Name = "upcHeightWeightBlood"
        Me.upcHeightWeightBlood.Size = New System.Drawing.Size(775, 548)
        '
        'CtlHtWtBlood
        '
        Me.CtlHtWtBlood.AllowUpdates = False
        Me.CtlHtWtBlood.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlHtWtBlood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlHtWtBlood.IsEnabled = True
        Me.CtlHtWtBlood.IsViewOnly = False
        Me.CtlHtWtBlood.Location = New System.Drawing.Point(0, 0)
        Me.CtlHtWtBlood.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlHtWtBlood.Name = "CtlHtWtBlood"
        Me.CtlHtWtBlood.Participant = Nothing
        Me.CtlHtWtBlood.Size = New System.Drawing.Size(775, 548)
        Me.CtlHtWtBlood.StaffMember = Nothing
        Me.CtlHtWtBlood.TabIndex = 2
        '
        'upcFoodPrescription
        '
        Me.upcFoodPrescription.Controls.Add(Me.CtlFoodPrescription)
        Me.upcFoodPrescription.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcFoodPrescription.Name = "upcFoodPrescription"
        Me.upcFoodPrescription.Size = New System.Drawing.Size(775, 548)
        '
        'CtlFoodPrescription
        '
        Me.CtlFoodPrescription.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlFoodPrescription.BackColor = System.Drawing.SystemColors.Control
        Me.CtlFoodPrescription.Controls.Add(Me.GroupBox1)
        Me.CtlFoodPrescription.Controls.Add(Me.GroupBox2)
        Me.CtlFoodPrescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFoodPrescription.IsEnabled = True
        Me.CtlFoodPrescription.IsViewOnly = False
        Me.CtlFoodPrescription.Location = New System.Drawing.Point(0, 0)
        Me.CtlFoodPrescription.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlFoodPrescription.Name = "CtlFoodPrescription"
        Me.CtlFoodPrescription.Padding = New System.Windows.Forms.Padding(5)
        Me.CtlFoodPrescription.Participant = Nothing
        Me.CtlFoodPrescription.Size = New System.Drawing.Size(775, 548)
        Me.CtlFoodPrescription.StaffMember = Nothing
        Me.CtlFoodPrescription.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(736, 364)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Food Prescriptions"
        '
        'GroupBox2
        '
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(736, 364)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Food Prescriptions"
        '
        'upcRiskFactors
        '
        Me.upcRiskFactors.Controls.Add(Me.pnlRiskFactors)
        Me.upcRiskFactors.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcRiskFactors.Name = "upcRiskFactors"
        Me.upcRiskFactors.Size = New System.Drawing.Size(775, 548)
        '
        'pnlRiskFactors
        '
        Me.pnlRiskFactors.Controls.Add(Me.btnAssignRiskFactors)
        Me.pnlRiskFactors.Controls.Add(Me.ctlRiskFactors)
        Me.pnlRiskFactors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRiskFactors.Location = New System.Drawing.Point(0, 0)
        Me.pnlRiskFactors.Name = "pnlRiskFactors"
        Me.pnlRiskFactors.Padding = New System.Windows.Forms.Padding(3, 3, 3, HomelessVerifiedDays)
        Me.pnlRiskFactors.Size = New System.Drawing.Size(775, 548)
        Me.pnlRiskFactors.TabIndex = 0
        '
        'btnAssignRiskFactors
        '
        Me.btnAssignRiskFactors.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssignRiskFactors.Location = New System.Drawing.Point(639, 521)
        Me.btnAssignRiskFactors.Name = "btnAssignRiskFactors"
        Me.btnAssignRiskFactors.Size = New System.Drawing.Size(129, 23)
        Me.btnAssignRiskFactors.TabIndex = 0
        Me.btnAssignRiskFactors.Text = "&Assign Risk Factors"
        Me.btnAssignRiskFactors.UseVisualStyleBackColor = True
        '
        'ctlRiskFactors
        '
        Me.ctlRiskFactors.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.ctlRiskFactors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlRiskFactors.IsEnabled = True
        Me.ctlRiskFactors.IsViewOnly = False
        Me.ctlRiskFactors.Location = New System.Drawing.Point(3, 3)
        Me.ctlRiskFactors.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.ctlRiskFactors.Name = "ctlRiskFactors"
        Me.ctlRiskFactors.Padding = New System.Windows.Forms.Padding(5)
        Me.ctlRiskFactors.Participant = Nothing
        Me.ctlRiskFactors.Size = New System.Drawing.Size(769, 515)
        Me.ctlRiskFactors.StaffMember = Nothing
        Me.ctlRiskFactors.TabIndex = 4
        '
        'upcVena
        '
        Me.upcVena.Controls.Add(Me.CtlVenaContacts)
        Me.upcVena.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcVena.Name = "upcVena"
        Me.upcVena.Size = New System.Drawing.Size(775, 548)
        '
        'CtlVenaContacts
        '
        Me.CtlVenaContacts.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlVenaContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlVenaContacts.IsEnabled = True
        Me.CtlVenaContacts.IsViewOnly = False
        Me.CtlVenaContacts.Location = New System.Drawing.Point(0, 0)
        Me.CtlVenaContacts.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlVenaContacts.Name = "CtlVenaContacts"
        Me.CtlVenaContacts.Participant = Nothing
        Me.CtlVenaContacts.Size = New System.Drawing.Size(775, 548)
        Me.CtlVenaContacts.StaffMember = Nothing
        Me.CtlVenaContacts.TabIndex = 0
        '
        'upcHealthInformation
        '
        Me.upcHealthInformation.Controls.Add(Me.CtlHealthInformation)
        Me.upcHealthInformation.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcHealthInformation.Name = "upcHealthInformation"
        Me.upcHealthInformation.Size = New System.Drawing.Size(775, 548)
        '
        'CtlHealthInformation
        '
        Me.CtlHealthInformation.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlHealthInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlHealthInformation.IsEnabled = True
        Me.CtlHealthInformation.IsViewOnly = True
        Me.CtlHealthInformation.Location = New System.Drawing.Point(0, 0)
        Me.CtlHealthInformation.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlHealthInformation.Name = "CtlHealthInformation"
        Me.CtlHealthInformation.Participant = Nothing
        Me.CtlHealthInformation.Size = New System.Drawing.Size(775, 548)
        Me.CtlHealthInformation.StaffMember = Nothing
        Me.CtlHealthInformation.TabIndex = 6
        Me.CtlHealthInformation.TerminateMother = False
        Me.CtlHealthInformation.Visible = False
        '
        'upcNutritionEducation
        '
        Me.upcNutritionEducation.Controls.Add(Me.ctlNutritionContact)
        Me.upcNutritionEducation.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcNutritionEducation.Name = "upcNutritionEducation"
        Me.upcNutritionEducation.Size = New System.Drawing.Size(775, 548)
        '
        'ctlNutritionContact
        '
        Me.ctlNutritionContact.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.ctlNutritionContact.Controls.Add(Me.GroupBox7)
        Me.ctlNutritionContact.Controls.Add(Me.GroupBox8)
        Me.ctlNutritionContact.DefaultEducationType = WIC.Windows.Participant.frmEducationContact.EducationTypeEnum.MaterialsForWIC
        Me.ctlNutritionContact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlNutritionContact.EducationMethod = Nothing
        Me.ctlNutritionContact.EducationTopics = Nothing
        Me.ctlNutritionContact.InvokedBy = WIC.Windows.Participant.ctlNutritionContact.InvokedFromDialogEnum.Folder
        Me.ctlNutritionContact.InvokedByCGS = False
        Me.ctlNutritionContact.IsEnabled = True
        Me.ctlNutritionContact.IsViewOnly = False
        Me.ctlNutritionContact.Location = New System.Drawing.Point(0, 0)
        Me.ctlNutritionContact.MaterialDate = New Date(CType(0, Long))
        Me.ctlNutritionContact.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.ctlNutritionContact.Name = "ctlNutritionContact"
        Me.ctlNutritionContact.Participant = Nothing
        Me.ctlNutritionContact.Size = New System.Drawing.Size(775, 548)
        Me.ctlNutritionContact.StaffMember = Nothing
        Me.ctlNutritionContact.TabIndex = 7
        '
        'GroupBox7
        '
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(536, 432)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Nutrition Education Contacts for Household Member"
        '
        'GroupBox8
        '
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(536, 432)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Nutrition Education Contacts for Household Member"
        '
        'upcReferrals
        '
        Me.upcReferrals.Controls.Add(Me.ctlReferrals)
        Me.upcReferrals.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcReferrals.Name = "upcReferrals"
        Me.upcReferrals.Size = New System.Drawing.Size(775, 548)
        '
        'ctlReferrals
        '
        Me.ctlReferrals.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.ctlReferrals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlReferrals.IsEnabled = True
        Me.ctlReferrals.IsViewOnly = False
        Me.ctlReferrals.Location = New System.Drawing.Point(0, 0)
        Me.ctlReferrals.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.ctlReferrals.Name = "ctlReferrals"
        Me.ctlReferrals.Participant = Nothing
        Me.ctlReferrals.Size = New System.Drawing.Size(775, 548)
        Me.ctlReferrals.StaffMember = Nothing
        Me.ctlReferrals.TabIndex = 8
        '
        'upcIncomeHistory
        '
        Me.upcIncomeHistory.Controls.Add(Me.umeIncomeCalculator)
        Me.upcIncomeHistory.Controls.Add(Me.ctlIncomeHistory)
        Me.upcIncomeHistory.Controls.Add(Me.lblAddIcome)
        Me.upcIncomeHistory.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcIncomeHistory.Name = "upcIncomeHistory"
        Me.upcIncomeHistory.Size = New System.Drawing.Size(775, 548)
        '
        'umeIncomeCalculator
        '
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeIncomeCalculator.Appearance = Appearance1
        Me.umeIncomeCalculator.Location = New System.Drawing.Point(660, 412)
        Me.umeIncomeCalculator.Name = "umeIncomeCalculator"
        Me.umeIncomeCalculator.Size = New System.Drawing.Size(28, 28)
        Me.umeIncomeCalculator.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.umeIncomeCalculator, "Income Calculator")
        '
        'ctlIncomeHistory
        '
        Me.ctlIncomeHistory.CurrentIncomeContact = Nothing
        Me.ctlIncomeHistory.IsEnabled = False
        Me.ctlIncomeHistory.Location = New System.Drawing.Point(4, 4)
        Me.ctlIncomeHistory.Name = "ctlIncomeHistory"
        Me.ctlIncomeHistory.Padding = New System.Windows.Forms.Padding(5)
        Me.ctlIncomeHistory.Size = New System.Drawing.Size(744, 400)
        Me.ctlIncomeHistory.TabIndex = 9
        '
        'lblAddIcome
        '
        Me.lblAddIcome.Location = New System.Drawing.Point(500, 416)
        Me.lblAddIcome.Name = "lblAddIcome"
        Me.lblAddIcome.Size = New System.Drawing.Size(162, 16)
        Me.lblAddIcome.TabIndex = 5
        Me.lblAddIcome.Text = "Add Income Screening Contact"
        Me.lblAddIcome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'upcChecksHistory
        '
        Me.upcChecksHistory.Controls.Add(Me.CtlFIHistory)
        Me.upcChecksHistory.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcChecksHistory.Name = "upcChecksHistory"
        Me.upcChecksHistory.Size = New System.Drawing.Size(775, 548)
        '
        'CtlFIHistory
        '
        Me.CtlFIHistory.Certifications = Nothing
        Me.CtlFIHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFIHistory.FIHistoryItems = Nothing
        Me.CtlFIHistory.FISetHistoryItems = Nothing
        Me.CtlFIHistory.IsEbt = True
        Me.CtlFIHistory.Location = New System.Drawing.Point(0, 0)
        Me.CtlFIHistory.Name = "CtlFIHistory"
        Me.CtlFIHistory.Padding = New System.Windows.Forms.Padding(5)
        Me.CtlFIHistory.ParticipantHouseholdId = Nothing
        Me.CtlFIHistory.ParticipantName = Nothing
        Me.CtlFIHistory.ParticipantWicId = Nothing
        Me.CtlFIHistory.Size = New System.Drawing.Size(775, 548)
        Me.CtlFIHistory.TabIndex = 10
        '
        'upcAppointments
        '
        Me.upcAppointments.Controls.Add(Me.CtlAppointments)
        Me.upcAppointments.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcAppointments.Name = "upcAppointments"
        Me.upcAppointments.Size = New System.Drawing.Size(775, 548)
        '
        'CtlAppointments
        '
        Me.CtlAppointments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlAppointments.HouseholdId = Nothing
        Me.CtlAppointments.Location = New System.Drawing.Point(0, 0)
        Me.CtlAppointments.Name = "CtlAppointments"
        Me.CtlAppointments.Size = New System.Drawing.Size(775, 548)
        Me.CtlAppointments.StateWicId = Nothing
        Me.CtlAppointments.TabIndex = 11
        '
        'upcCertificationHistory
        '
        Me.upcCertificationHistory.Controls.Add(Me.CtlCertificationHistory)
        Me.upcCertificationHistory.Location = New System.Drawing.Point(-10000, -10000)
        Me.upcCertificationHistory.Name = "upcCertificationHistory"
        Me.upcCertificationHistory.Size = New System.Drawing.Size(775, 548)
        '
        'CtlCertificationHistory
        '
        Me.CtlCertificationHistory.ApplicationMode = WIC.Windows.Participant.ApplicationMode.GeneralClinic
        Me.CtlCertificationHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlCertificationHistory.IsEnabled = True
        Me.CtlCertificationHistory.IsViewOnly = False
        Me.CtlCertificationHistory.Location = New System.Drawing.Point(0, 0)
        Me.CtlCertificationHistory.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Display
        Me.CtlCertificationHistory.Name = "CtlCertificationHistory"
        Me.CtlCertificationHistory.Participant = Nothing
        Me.CtlCertificationHistory.Size = New System.Drawing.Size(775, 548)
        Me.CtlCertificationHistory.StaffMember = Nothing
        Me.CtlCertificationHistory.StateWicID = Nothing
        Me.CtlCertificationHistory.TabIndex = 0
        '
        'imgLstRiskFactorsTreeView
        '
        Me.imgLstRiskFactorsTreeView.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgLstRiskFactorsTreeView.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgLstRiskFactorsTreeView.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgLstFoodPrescriptionTreeView
        '
        Me.imgLstFoodPrescriptionTreeView.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgLstFoodPrescriptionTreeView.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgLstFoodPrescriptionTreeView.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgNutritionEduContactsTreeView
        '
        Me.imgNutritionEduContactsTreeView.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgNutritionEduContactsTreeView.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgNutritionEduContactsTreeView.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgLstChecksTreeView
        '
        Me.imgLstChecksTreeView.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgLstChecksTreeView.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgLstChecksTreeView.TransparentColor = System.Drawing.Color.Transparent
        '
        'mnuParticipantFolder
        '
        Me.mnuParticipantFolder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miParticipantActivities, Me.miCertifications, Me.miCheckManagement, Me.miDocumentImaging, Me.miHelp})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miParticipantSearch, Me.miWaitingList, Me.miSystemOutputs, Me.miSystemTools, Me.miSeparator, Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miParticipantSearch
        '
        Me.miParticipantSearch.Index = 0
        Me.miParticipantSearch.Text = "&Participant Search"
        '
        'miWaitingList
        '
        Me.miWaitingList.Index = 1
        Me.miWaitingList.Text = "&Waiting List"
        '
        'miSystemOutputs
        '
        Me.miSystemOutputs.Index = 2
        Me.miSystemOutputs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDocuments, Me.miLabels, Me.miReports})
        Me.miSystemOutputs.Text = "System &Outputs"
        '
        'miDocuments
        '
        Me.miDocuments.Index = 0
        Me.miDocuments.Text = Documents
        '
        'miLabels
        '
        Me.miLabels.Index = 1
        Me.miLabels.Text = Labels
        '
        'miReports
        '
        Me.miReports.Index = 2
        Me.miReports.Text = Reports
        '
        'miSystemTools
        '
        Me.miSystemTools.Index = 3
        Me.miSystemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miClearOnsiteList, Me.miChangePassword, Me.miSelectClinic, Me.miSetDefaultPrinters, Me.miUnlockLockedHousehold})
        Me.miSystemTools.Text = "&System Tools"
        '
        'miClearOnsiteList
        '
        Me.miClearOnsiteList.Index = 0
        Me.miClearOnsiteList.Text = ClearOnsiteList
        '
        'miChangePassword
        '
        Me.miChangePassword.Index = 1
        Me.miChangePassword.Text = ChangePassword
        '
        'miSelectClinic
        '
        Me.miSelectClinic.Index = 2
        Me.miSelectClinic.Text = SelectClinic
        '
        'miSetDefaultPrinters
        '
        Me.miSetDefaultPrinters.Index = 3
        Me.miSetDefaultPrinters.Text = SelectDefaultPrinters
        '
        'miUnlockLockedHousehold
        '
        Me.miUnlockLockedHousehold.Index = 4
        Me.miUnlockLockedHousehold.Text = UnlockLockedHousehold
        '
        'miSeparator
        '
        Me.miSeparator.Index = 4
        Me.miSeparator.Text = "-"
        '
        'miExit
        '
        Me.miExit.Index = 5
        Me.miExit.Text = "E&xit"
        '
        'miParticipantActivities
        '
        Me.miParticipantActivities.Index = 1
        Me.miParticipantActivities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miToggleParticipantOnsite, Me.miScheduleAppointment, Me.miPrintParticipantAppointmentSchedule, Me.miCertificationSeparator, Me.miBreastfeeding, Me.miManageBFInventory, Me.miChangeHouseholdIdSeparator, Me.miChangeHouseholdId, Me.miReviewCpaDeterminedFollowupInformation, Me.miGeneratePendingTerminateNotice, Me.miGenerateNoticetoPBFMom, Me.miManuallyTerminateParticipant, Me.miReinstateTerminatedParticipant, Me.miProduceVocDocument, Me.miVocDocumentSeparator, Me.miWorkWithAnotherHouseholdMember, Me.miManageNotes, Me.miManageAlerts, Me.miPrintParticipantSummary, Me.miCloseParticipantFolder})
        Me.miParticipantActivities.Text = "&Participant Activities"
        '
        'miToggleParticipantOnsite
        '
        Me.miToggleParticipantOnsite.Index = 0
        Me.miToggleParticipantOnsite.Text = "&Toggle On-site"
        '
        'miScheduleAppointment
        '
        Me.miScheduleAppointment.Index = 1
        Me.miScheduleAppointment.Text = "Schedule &Appointment"
        '
        'miPrintParticipantAppointmentSchedule
        '
        Me.miPrintParticipantAppointmentSchedule.Index = 2
        Me.miPrintParticipantAppointmentSchedule.Text = "Pr&int Participant Appointment Schedule"
        '
        'miCertificationSeparator
        '
        Me.miCertificationSeparator.Index = 3
        Me.miCertificationSeparator.Text = "-"
        '
        'miBreastfeeding
        '
        Me.miBreastfeeding.Index = 4
        Me.miBreastfeeding.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miItemIssuanceHistory, Me.miIssueBreastfeedingItems, Me.miBreastfeedingPeerCounselorContacts})
        Me.miBreastfeeding.Text = "&Breastfeeding"
        '
        'miItemIssuanceHistory
        '
        Me.miItemIssuanceHistory.Enabled = False
        Me.miItemIssuanceHistory.Index = 0
        Me.miItemIssuanceHistory.Text = "Item Issuance &History"
        '
        'miIssueBreastfeedingItems
        '
        Me.miIssueBreastfeedingItems.Index = 1
        Me.miIssueBreastfeedingItems.Text = "Issue &Breastfeeding Items"
        '
        'miBreastfeedingPeerCounselorContacts
        '
        Me.miBreastfeedingPeerCounselorContacts.Index = 2
        Me.miBreastfeedingPeerCounselorContacts.Text = "Pee&r Counselor Contacts"
        '
        'miManageBFInventory
        '
        Me.miManageBFInventory.Index = 5
        Me.miManageBFInventory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miManufacturerList, Me.miManufacturerBrandList, Me.miBrandType, Me.miProductList, Me.miBFInventoryReports})
        Me.miManageBFInventory.Text = "Manage Breast&feeding Inventory"
        Me.miManageBFInventory.Visible = False
        '
        'miManufacturerList
        '
        Me.miManufacturerList.Index = 0
        Me.miManufacturerList.Text = "&Manufacturer List"
        '
        'miManufacturerBrandList
        '
        Me.miManufacturerBrandList.Index = 1
        Me.miManufacturerBrandList.Text = "Manufacturer &Brand List"
        '
        'miBrandType
        '
        Me.miBrandType.Index = 2
        Me.miBrandType.Text = "Manufac&turer Brand Type List"
        '
        'miProductList
        '
        Me.miProductList.Index = 3
        Me.miProductList.Text = "Pro&duct List"
        '
        'miBFInventoryReports
        '
        Me.miBFInventoryReports.Index = 4
        Me.miBFInventoryReports.Text = "B&reastfeeding Inventory Reports"
        '
        'miChangeHouseholdIdSeparator
        '
        Me.miChangeHouseholdIdSeparator.Index = 6
        Me.miChangeHouseholdIdSeparator.Text = "-"
        '
        'miChangeHouseholdId
        '
        Me.miChangeHouseholdId.Index = 7
        Me.miChangeHouseholdId.Text = "C&hange Household ID"
        '
        'miReviewCpaDeterminedFollowupInformation
        '
        Me.miReviewCpaDeterminedFollowupInformation.Index = 8
        Me.miReviewCpaDeterminedFollowupInformation.Text = "Review C&PA-determined Follow-up Information"
        '
        'miGeneratePendingTerminateNotice
        '
        Me.miGeneratePendingTerminateNotice.Index = 9
        Me.miGeneratePendingTerminateNotice.Text = "&Generate Official Notification"
        '
        'miGenerateNoticetoPBFMom
        '
        Me.miGenerateNoticetoPBFMom.Index = 10
        Me.miGenerateNoticetoPBFMom.Text = "Generate Notice to PBF Mom"
        '
        'miManuallyTerminateParticipant
        '
        Me.miManuallyTerminateParticipant.Enabled = False
        Me.miManuallyTerminateParticipant.Index = 11
        Me.miManuallyTerminateParticipant.Text = "&Manually Terminate Participant"
        '
        'miReinstateTerminatedParticipant
        '
        Me.miReinstateTerminatedParticipant.Enabled = False
        Me.miReinstateTerminatedParticipant.Index = 12
        Me.miReinstateTerminatedParticipant.Text = "Rein&state Terminated Participant"
        '
        'miProduceVocDocument
        '
        Me.miProduceVocDocument.Index = 13
        Me.miProduceVocDocument.Text = "Prod&uce VOC Document"
        '
        'miVocDocumentSeparator
        '
        Me.miVocDocumentSeparator.Index = 14
        Me.miVocDocumentSeparator.Text = "-"
        '
        'miWorkWithAnotherHouseholdMember
        '
        Me.miWorkWithAnotherHouseholdMember.Index = 15
        Me.miWorkWithAnotherHouseholdMember.Text = "&Work with Another Household Member"
        '
        'miManageNotes
        '
        Me.miManageNotes.Index = 16
        Me.miManageNotes.Text = "Manage &Notes"
        '
        'miManageAlerts
        '
        Me.miManageAlerts.Index = 17
        Me.miManageAlerts.Text = "Manage A&lerts"
        '
        'miPrintParticipantSummary
        '
        Me.miPrintParticipantSummary.Index = 18
        Me.miPrintParticipantSummary.Text = "P&rint Participant Summary"
        '
        'miCloseParticipantFolder
        '
        Me.miCloseParticipantFolder.Index = 19
        Me.miCloseParticipantFolder.Text = "&Close Participant Folder"
        '
        'miCertifications
        '
        Me.miCertifications.Index = 2
        Me.miCertifications.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCertification, Me.miAssignRiskFactors, Me.miAssignVOCRiskFactors, Me.miVocCertification, Me.miMidCertificationAssessment, Me.MenuItem1, Me.miRemoveIncompleteCert, Me.miRemoveMidCert, Me.MenuItem2, Me.miPrintCertificationNotice})
        Me.miCertifications.Text = "&Certification"
        '
        'miCertification
        '
        Me.miCertification.Index = 0
        Me.miCertification.Text = "&Certification"
        '
        'miAssignRiskFactors
        '
        Me.miAssignRiskFactors.Index = 1
        Me.miAssignRiskFactors.Text = "Assign Certification &Risk Factors"
        '
        'miAssignVOCRiskFactors
        '
        Me.miAssignVOCRiskFactors.Index = 2
        Me.miAssignVOCRiskFactors.Text = "Assign Risk Factors for V&OC Certification"
        '
        'miVocCertification
        '
        Me.miVocCertification.Index = 3
        Me.miVocCertification.Text = "&VOC Certification"
        '
        'miMidCertificationAssessment
        '
        Me.miMidCertificationAssessment.Index = 4
        Me.miMidCertificationAssessment.Text = "&Mid-certification Assessment"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'miRemoveIncompleteCert
        '
        Me.miRemoveIncompleteCert.Index = 6
        Me.miRemoveIncompleteCert.Text = "Remove &Incomplete Certification"
        '
        'miRemoveMidCert
        '
        Me.miRemoveMidCert.Index = 7
        Me.miRemoveMidCert.Text = "Remove Mid-certification &Assessment"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = "-"
        '
        'miPrintCertificationNotice
        '
        Me.miPrintCertificationNotice.Index = 9
        Me.miPrintCertificationNotice.Text = "&Print Certification Notice"
        '
        'miCheckManagement
        '
        Me.miCheckManagement.Index = 3
        Me.miCheckManagement.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miIssueChecks, Me.miVoidChecks, Me.miMarkChecksAsLostStolen, Me.miReprintChecksForCustodyChange, Me.miAddReplaceSetOfChecks, Me.miAddEBTSet, Me.miEBTHHDemo, Me.miPrintEBTAcctBal, Me.miEBTCardHist, Me.miEBTTransHist, Me.miFoodAdjustmentWizard, Me.miCardDiagnostics})
        Me.miCheckManagement.Text = "&Benefit Management"
        '
        'miIssueChecks
        '
        Me.miIssueChecks.Enabled = False
        Me.miIssueChecks.Index = 0
        Me.miIssueChecks.Text = "&Issue Benefits"
        '
        'miVoidChecks
        '
        Me.miVoidChecks.Enabled = False
        Me.miVoidChecks.Index = 1
        Me.miVoidChecks.Text = "&Void Benefits"
        '
        'miMarkChecksAsLostStolen
        '
        Me.miMarkChecksAsLostStolen.Enabled = False
        Me.miMarkChecksAsLostStolen.Index = 2
        Me.miMarkChecksAsLostStolen.Text = "Ma&rk Benefits as Lost/Stolen"
        '
        'miReprintChecksForCustodyChange
        '
        Me.miReprintChecksForCustodyChange.Enabled = False
        Me.miReprintChecksForCustodyChange.Index = 3
        Me.miReprintChecksForCustodyChange.Text = "Reprint Benefits for &Custody Change"
        '
        'miAddReplaceSetOfChecks
        '
        Me.miAddReplaceSetOfChecks.Index = 4
        Me.miAddReplaceSetOfChecks.Text = "Add/Rep&lace Set of Benefits"
        '
        'miAddEBTSet
        '
        Me.miAddEBTSet.Enabled = False
        Me.miAddEBTSet.Index = 5
        Me.miAddEBTSet.Text = "&Add Set of Benefits"
        Me.miAddEBTSet.Visible = False
        '
        'miEBTHHDemo
        '
        Me.miEBTHHDemo.Enabled = False
        Me.miEBTHHDemo.Index = 6
        Me.miEBTHHDemo.Text = "EBT &Household Demographics"
        Me.miEBTHHDemo.Visible = False
        '
        'miPrintEBTAcctBal
        '
        Me.miPrintEBTAcctBal.Enabled = False
        Me.miPrintEBTAcctBal.Index = 7
        Me.miPrintEBTAcctBal.Text = "Print EBT Account &Balance"
        Me.miPrintEBTAcctBal.Visible = False
        '
        'miEBTCardHist
        '
        Me.miEBTCardHist.Enabled = False
        Me.miEBTCardHist.Index = 8
        Me.miEBTCardHist.Text = "View EBT Card Hi&story"
        Me.miEBTCardHist.Visible = False
        '
        'miEBTTransHist
        '
        Me.miEBTTransHist.Enabled = False
        Me.miEBTTransHist.Index = 9
        Me.miEBTTransHist.Text = "View EBT Tra&nsaction History"
        Me.miEBTTransHist.Visible = False
        '
        'miFoodAdjustmentWizard
        '
        Me.miFoodAdjustmentWizard.Index = 10
        Me.miFoodAdjustmentWizard.Text = "Food Adjustment Wizard"
        '
        'miCardDiagnostics
        '
        Me.miCardDiagnostics.Index = 11
        Me.miCardDiagnostics.Text = "Card &Diagnostics"
        Me.miCardDiagnostics.Visible = False
        '
        'miDocumentImaging
        '
        Me.miDocumentImaging.Index = 4
        Me.miDocumentImaging.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miScanDocument, Me.miViewScannedDocuments})
        Me.miDocumentImaging.Text = "&Document Imaging"
        '
        'miScanDocument
        '
        Me.miScanDocument.Index = 0
        Me.miScanDocument.Text = "&Scan a Document"
        '
        'miViewScannedDocuments
        '
        Me.miViewScannedDocuments.Index = 1
        Me.miViewScannedDocuments.Text = "&View Scanned Documents"
        '
        'miHelp
        '
        Me.miHelp.Index = 5
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miWicHelpTopics, Me.miAboutWic})
        Me.miHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelpOnScreen.Text = "Help On &Screen"
        '
        'miWicHelpTopics
        '
        Me.miWicHelpTopics.Index = 1
        Me.miWicHelpTopics.Text = "&WIC Help Topics"
        '
        'miAboutWic
        '
        Me.miAboutWic.Index = 2
        Me.miAboutWic.Text = "&About WIC"
        '
        'sbParticipantFolder
        '
        Me.sbParticipantFolder.Location = New System.Drawing.Point(0, 649)
        Me.sbParticipantFolder.Name = "sbParticipantFolder"
        Me.sbParticipantFolder.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpStatus, Me.sbpCurrentDateTime})
        Me.sbParticipantFolder.ShowPanels = True
        Me.sbParticipantFolder.Size = New System.Drawing.Size(792, 24)
        Me.sbParticipantFolder.SizingGrip = False
        Me.sbParticipantFolder.TabIndex = 5
        '
        'sbpStatus
        '
        Me.sbpStatus.Name = "sbpStatus"
        Me.sbpStatus.Width = 620
        '
        'sbpCurrentDateTime
        '
        Me.sbpCurrentDateTime.Name = "sbpCurrentDateTime"
        Me.sbpCurrentDateTime.Width = 160
        '
        'tbCommon
        '
        Me.tbCommon.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbParticipantSearch, Me.tbbWaitingList, Me.tbbSystemOutputs, Me.tbbSystemTools})
        Me.tbCommon.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbCommon.Divider = False
        Me.tbCommon.Dock = System.Windows.Forms.DockStyle.None
        Me.tbCommon.DropDownArrows = True
        Me.tbCommon.Location = New System.Drawing.Point(4, 0)
        Me.tbCommon.Name = "tbCommon"
        Me.tbCommon.ShowToolTips = True
        Me.tbCommon.Size = New System.Drawing.Size(184, 34)
        Me.tbCommon.TabIndex = 0
        Me.tbCommon.Wrappable = False
        '
        'tbbParticipantSearch
        '
        Me.tbbParticipantSearch.ImageIndex = 0
        Me.tbbParticipantSearch.Name = "tbbParticipantSearch"
        Me.tbbParticipantSearch.ToolTipText = "Participant Search"
        '
        'tbbWaitingList
        '
        Me.tbbWaitingList.ImageIndex = 1
        Me.tbbWaitingList.Name = "tbbWaitingList"
        Me.tbbWaitingList.ToolTipText = "Waiting List"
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
        'tbbManageAlerts
        '
        Me.tbbManageAlerts.ImageIndex = 11
        Me.tbbManageAlerts.Name = "tbbManageAlerts"
        Me.tbbManageAlerts.ToolTipText = "Manage Alerts"
        '
        'tbbManageNotes
        '
        Me.tbbManageNotes.ImageIndex = 12
        Me.tbbManageNotes.Name = "tbbManageNotes"
        Me.tbbManageNotes.ToolTipText = "Manage Notes"
        '
        'tbbExit
        '
        Me.tbbExit.Name = "tbbExit"
        Me.tbbExit.ToolTipText = "Exit"
        '
        'tbParticipantFolder
        '
        Me.tbParticipantFolder.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbToggleApplicantParticipantOnsite, Me.tbbScheduleParticipantAppointment, Me.tbbManageAlerts, Me.tbbManageNotes, Me.tbbCertification, Me.tbbIssueChecks, Me.tbbPrintSummary, Me.tbbMidCertificationAssessment, Me.tbbCloseParticipantFolder})
        Me.tbParticipantFolder.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbParticipantFolder.Divider = False
        Me.tbParticipantFolder.Dock = System.Windows.Forms.DockStyle.None
        Me.tbParticipantFolder.DropDownArrows = True
        Me.tbParticipantFolder.Location = New System.Drawing.Point(240, 0)
        Me.tbParticipantFolder.Name = "tbParticipantFolder"
        Me.tbParticipantFolder.ShowToolTips = True
        Me.tbParticipantFolder.Size = New System.Drawing.Size(248, 26)
        Me.tbParticipantFolder.TabIndex = 1
        Me.tbParticipantFolder.Wrappable = False
        '
        'tbbToggleApplicantParticipantOnsite
        '
        Me.tbbToggleApplicantParticipantOnsite.ImageIndex = 0
        Me.tbbToggleApplicantParticipantOnsite.Name = "tbbToggleApplicantParticipantOnsite"
        Me.tbbToggleApplicantParticipantOnsite.ToolTipText = "Toggle On-site"
        '
        'tbbScheduleParticipantAppointment
        '
        Me.tbbScheduleParticipantAppointment.ImageIndex = 1
        Me.tbbScheduleParticipantAppointment.Name = "tbbScheduleParticipantAppointment"
        Me.tbbScheduleParticipantAppointment.ToolTipText = "Schedule Participant Appointment"
        '
        'tbbCertification
        '
        Me.tbbCertification.ImageIndex = 2
        Me.tbbCertification.Name = "tbbCertification"
        Me.tbbCertification.ToolTipText = "Certification"
        '
        'tbbIssueChecks
        '
        Me.tbbIssueChecks.Enabled = False
        Me.tbbIssueChecks.ImageIndex = 3
        Me.tbbIssueChecks.Name = "tbbIssueChecks"
        Me.tbbIssueChecks.ToolTipText = "Issue Benefits"
        '
        'tbbPrintSummary
        '
        Me.tbbPrintSummary.Enabled = False
        Me.tbbPrintSummary.ImageIndex = 5
        Me.tbbPrintSummary.Name = "tbbPrintSummary"
        Me.tbbPrintSummary.ToolTipText = "Print Participant Summary"
        '
        'tbbMidCertificationAssessment
        '
        Me.tbbMidCertificationAssessment.ImageIndex = 13
        Me.tbbMidCertificationAssessment.Name = "tbbMidCertificationAssessment"
        Me.tbbMidCertificationAssessment.ToolTipText = "Mid-certification Assessment"
        '
        'tbbCloseParticipantFolder
        '
        Me.tbbCloseParticipantFolder.ImageIndex = 4
        Me.tbbCloseParticipantFolder.Name = "tbbCloseParticipantFolder"
        Me.tbbCloseParticipantFolder.ToolTipText = "Close Participant Folder"
        '
        'tbExit
        '
        Me.tbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbExit.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbExit})
        Me.tbExit.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbExit.Divider = False
        Me.tbExit.Dock = System.Windows.Forms.DockStyle.None
        Me.tbExit.DropDownArrows = True
        Me.tbExit.Location = New System.Drawing.Point(743, 0)
        Me.tbExit.Name = "tbExit"
        Me.tbExit.ShowToolTips = True
        Me.tbExit.Size = New System.Drawing.Size(HomelessVerifiedDays, 26)
        Me.tbExit.TabIndex = 6
        Me.tbExit.Wrappable = False
        '
        'ParticipantFolderTimer
        '
        Me.ParticipantFolderTimer.Enabled = CType(_appReader.GetValue("ParticipantFolderTimer.Enabled", GetType(System.Boolean)), Boolean)
        '
        'utcParticipantFolder
        '
        Me.utcParticipantFolder.Controls.Add(Me.uscPage1)
        Me.utcParticipantFolder.Controls.Add(Me.upcDemographics)
        Me.utcParticipantFolder.Controls.Add(Me.upcImmunization)
        Me.utcParticipantFolder.Controls.Add(Me.upcHeightWeightBlood)
        Me.utcParticipantFolder.Controls.Add(Me.upcFoodPrescription)
        Me.utcParticipantFolder.Controls.Add(Me.upcRiskFactors)
        Me.utcParticipantFolder.Controls.Add(Me.upcVena)
        Me.utcParticipantFolder.Controls.Add(Me.upcHealthInformation)
        Me.utcParticipantFolder.Controls.Add(Me.upcNutritionEducation)
        Me.utcParticipantFolder.Controls.Add(Me.upcReferrals)
        Me.utcParticipantFolder.Controls.Add(Me.upcIncomeHistory)
        Me.utcParticipantFolder.Controls.Add(Me.upcChecksHistory)
        Me.utcParticipantFolder.Controls.Add(Me.upcAppointments)
        Me.utcParticipantFolder.Controls.Add(Me.upcCertificationHistory)
        Me.utcParticipantFolder.Location = New System.Drawing.Point(3, 32)
        Me.utcParticipantFolder.Name = "utcParticipantFolder"
        Me.utcParticipantFolder.SharedControlsPage = Me.uscPage1
        Me.utcParticipantFolder.Size = New System.Drawing.Size(779, 614)
        Me.utcParticipantFolder.TabIndex = 2
        Me.utcParticipantFolder.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.MultiRowTabsPerRow
        UltraTab1.TabPage = Me.upcDemographics
        UltraTab1.Text = "Demographics"
        UltraTab2.TabPage = Me.upcImmunization
        UltraTab2.Text = "Immunization"
        UltraTab3.TabPage = Me.upcHeightWeightBlood
        UltraTab3.Text = "HT/WT/Blood"
        UltraTab4.TabPage = Me.upcFoodPrescription
        UltraTab4.Text = "Food Prescription"
        UltraTab5.TabPage = Me.upcRiskFactors
        UltraTab5.Text = "Risk Factors"
        UltraTab6.TabPage = Me.upcVena
        UltraTab6.Text = "Nutrition Assessment"
        UltraTab7.TabPage = Me.upcHealthInformation
        UltraTab7.Text = "Health Information"
        UltraTab8.TabPage = Me.upcNutritionEducation
        UltraTab8.Text = "Nutrition Education"
        UltraTab9.TabPage = Me.upcReferrals
        UltraTab9.Text = "Referrals"
        UltraTab10.TabPage = Me.upcIncomeHistory
        UltraTab10.Text = "Income History"
        UltraTab11.TabPage = Me.upcChecksHistory
        UltraTab11.Text = "Benefits History"
        UltraTab12.TabPage = Me.upcAppointments
        UltraTab12.Text = "Appointments"
        UltraTab13.TabPage = Me.upcCertificationHistory
        UltraTab13.Text = "Certification History"
        Me.utcParticipantFolder.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab11, UltraTab12, UltraTab13})
        Me.utcParticipantFolder.TabsPerRow = 6
        Me.utcParticipantFolder.Visible = False
        '
        'uscPage1
        '
        Me.uscPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.uscPage1.Name = "uscPage1"
        Me.uscPage1.Size = New System.Drawing.Size(775, 548)
        '
        'GroupBox11
        '
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox11.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(368, 184)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Selected"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox9.Location = New System.Drawing.Point(360, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(384, 432)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Other Programs In Which Participant is Enrolled"
        '
        'GroupBox10
        '
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox10.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(368, 192)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Available"
        '
        'GroupBox16
        '
        Me.GroupBox16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox16.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(344, 432)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Program Referrals By WIC"
        '
        'GroupBox12
        '
        Me.GroupBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox12.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(344, 432)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Program Referrals By WIC"
        '
        'LocalBackgroundWorker
        '
        Me.LocalBackgroundWorker.WorkerReportsProgress = False
        Me.LocalBackgroundWorker.WorkerSupportsCancellation = False
        '
        'frmParticipantFolder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 673)
        Me.Controls.Add(Me.utcParticipantFolder)
        Me.Controls.Add(Me.tbCommon)
        Me.Controls.Add(Me.tbParticipantFolder)
        Me.Controls.Add(Me.tbExit)
        Me.Controls.Add(Me.sbParticipantFolder)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "common\Participant_Folder_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuParticipantFolder
        Me.Name = "frmParticipantFolder"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.upcDemographics.ResumeLayout(False)
        Me.upcImmunization.ResumeLayout(False)
        Me.upcHeightWeightBlood.ResumeLayout(False)
        Me.upcFoodPrescription.ResumeLayout(False)
        Me.CtlFoodPrescription.ResumeLayout(False)
        Me.upcRiskFactors.ResumeLayout(False)
        Me.pnlRiskFactors.ResumeLayout(False)
        Me.upcVena.ResumeLayout(False)
        Me.upcHealthInformation.ResumeLayout(False)
        Me.upcNutritionEducation.ResumeLayout(False)
        Me.ctlNutritionContact.ResumeLayout(False)
        Me.upcReferrals.ResumeLayout(False)
        Me.upcIncomeHistory.ResumeLayout(False)
        Me.upcChecksHistory.ResumeLayout(False)
        Me.upcAppointments.ResumeLayout(False)
        Me.upcCertificationHistory.ResumeLayout(False)
        CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpCurrentDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcParticipantFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcParticipantFolder.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
