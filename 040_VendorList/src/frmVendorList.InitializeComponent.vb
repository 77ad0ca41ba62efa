#Region "Imports"

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Data.DataAccess

Imports Wic.FoodInstruments
Imports Wic.Reporting
Imports Wic.Security
Imports Wic.Vendor
Imports Wic.Windows
Imports Wic.Windows.FoodInstruments
Imports Wic.Windows.Reporting
Imports Wic.Windows.Vendor

Imports Wic.Windows.Common
Imports System.Windows
Imports SecurityCenter = Wic.Security.SecurityCenter.Functionality.Vendor



#End Region

Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    <DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVendorList))
        Me.mnuCommon = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.miSystemTools = New System.Windows.Forms.MenuItem
        Me.miChangePassword = New System.Windows.Forms.MenuItem
        Me.miSetDefaultPrinters = New System.Windows.Forms.MenuItem
        Me.miManageCustomLetters = New System.Windows.Forms.MenuItem
        Me.miCreateLetterTemplate = New System.Windows.Forms.MenuItem
        Me.miSendGroupLetters = New System.Windows.Forms.MenuItem
        Me.miVendorReports = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.miEBTRedemption = New System.Windows.Forms.MenuItem
        Me.miSendEbtVendorFile = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.miExitVendorApp = New System.Windows.Forms.MenuItem
        Me.mnuVendorList = New System.Windows.Forms.MenuItem
        Me.miCreateNewApplicant = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.miSendOnlinePriceSurvey = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.miTraining = New System.Windows.Forms.MenuItem
        Me.miScheduleTraining = New System.Windows.Forms.MenuItem
        Me.miTrainingAttended = New System.Windows.Forms.MenuItem
        Me.miTelephoneCall = New System.Windows.Forms.MenuItem
        Me.miAttachDocument = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.miOpenVendorFolder = New System.Windows.Forms.MenuItem
        Me.mnuActivities = New System.Windows.Forms.MenuItem
        Me.miManageAlerts = New System.Windows.Forms.MenuItem
        Me.miMonitoringVisitManagement = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.miBankExceptions = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.miPeerGroupManagement = New System.Windows.Forms.MenuItem
        Me.miPeerGroupPricing = New System.Windows.Forms.MenuItem
        Me.miPeerGroupAssessment = New System.Windows.Forms.MenuItem
        Me.miDirectShipManagement = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnu_File_Criteria = New System.Windows.Forms.MenuItem
        Me.mnu_File_Analysis = New System.Windows.Forms.MenuItem
        Me.miComplianceBuyManagement = New System.Windows.Forms.MenuItem
        Me.miComplianceParticipants = New System.Windows.Forms.MenuItem
        Me.miComplianceInvestigators = New System.Windows.Forms.MenuItem
        Me.miComplianceBuyBenefits = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.miManageVouchers = New System.Windows.Forms.MenuItem
        Me.miLocateBatch = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.miCaptureVendorManagerSignature = New System.Windows.Forms.MenuItem
        Me.miManageCertificationSteps = New System.Windows.Forms.MenuItem
        Me.miManageCorporateOwners = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.miGeographicAreaManagement = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.miMaintainGroupings = New System.Windows.Forms.MenuItem
        Me.miMaintainClosingTriggerEvents = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.miMaintainFoodPriceMultiplier = New System.Windows.Forms.MenuItem
        Me.miManageRetailItems = New System.Windows.Forms.MenuItem
        Me.miManageZones = New System.Windows.Forms.MenuItem
        Me.miManageCommunicationTemplates = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.miWebAccess = New System.Windows.Forms.MenuItem
        Me.miManageOnlineApplicationParams = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.miUPCMARManagement = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.miManageAbove50Percent = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.miActionDates = New System.Windows.Forms.MenuItem
        Me.miFoodInstrumentTypes = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.miVendorHelpTopics = New System.Windows.Forms.MenuItem
        Me.miAboutVendor = New System.Windows.Forms.MenuItem
        Me.tbbCommon = New System.Windows.Forms.ToolBar
        Me.tbbVendorReports = New System.Windows.Forms.ToolBarButton
        Me.tbbSystemTools = New System.Windows.Forms.ToolBarButton
        Me.tbbTelephoneCall = New System.Windows.Forms.ToolBarButton
        Me.tbbExitVendorApp = New System.Windows.Forms.ToolBarButton
        Me.tbbCreateNewApplicant = New System.Windows.Forms.ToolBarButton
        Me.tbbOpenVendorFolder = New System.Windows.Forms.ToolBarButton
        Me.ilsVendorToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.staVendorList = New System.Windows.Forms.StatusBar
        Me.lblSocialSecurityNumber = New System.Windows.Forms.Label
        Me.lblTelephoneNumber = New System.Windows.Forms.Label
        Me.grpOwnerInformation = New System.Windows.Forms.GroupBox
        Me.umeSSN = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblSSN = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtMiddleName = New System.Windows.Forms.TextBox
        Me.lblMiddleName = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.umePhone = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.grpCorporateParent = New System.Windows.Forms.GroupBox
        Me.cboCorporateParent = New System.Windows.Forms.ComboBox
        Me.radCorporateParent = New System.Windows.Forms.RadioButton
        Me.radOwnerInformation = New System.Windows.Forms.RadioButton
        Me.lstPeerGroup = New System.Windows.Forms.ListBox
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.txtSNAPNumber = New System.Windows.Forms.TextBox
        Me.lblSNAPNumber = New System.Windows.Forms.Label
        Me.lblZIP = New System.Windows.Forms.Label
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.grpStatus = New System.Windows.Forms.GroupBox
        Me.lbStatus = New System.Windows.Forms.ListBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.umeVendorID = New WIC.Windows.Common.MaskableTextBox
        Me.umeZIP = New WIC.Windows.Common.ZipControl
        Me.umeStampNumber = New WIC.Windows.Common.MaskableTextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.dgVendorList = New frmVendorList.MyDatagrid
        Me.grpOwnerInformation.SuspendLayout()
        Me.grpCorporateParent.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        CType(Me.dgVendorList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuCommon
        '
        Me.mnuCommon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuVendorList, Me.mnuActivities, Me.MenuItem11, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miSystemTools, Me.miManageCustomLetters, Me.miVendorReports, Me.MenuItem5, Me.miEBTRedemption, Me.miSendEbtVendorFile, Me.MenuItem18, Me.miExitVendorApp})
        Me.mnuFile.Text = "&File"
        '
        'miSystemTools
        '
        Me.miSystemTools.Index = 0
        Me.miSystemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miChangePassword, Me.miSetDefaultPrinters})
        Me.miSystemTools.Text = "System &Tools"
        '
        'miChangePassword
        '
        Me.miChangePassword.Index = 0
        Me.miChangePassword.Text = "Change &Password"
        '
        'miSetDefaultPrinters
        '
        Me.miSetDefaultPrinters.Index = 1
        Me.miSetDefaultPrinters.Text = "Select &Default Printers"
        '
        'miManageCustomLetters
        '
        Me.miManageCustomLetters.Index = 1
        Me.miManageCustomLetters.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCreateLetterTemplate, Me.miSendGroupLetters})
        Me.miManageCustomLetters.Text = "Manage Custom &Letters"
        '
        'miCreateLetterTemplate
        '
        Me.miCreateLetterTemplate.Index = 0
        Me.miCreateLetterTemplate.Text = "Create New &Template"
        '
        'miSendGroupLetters
        '
        Me.miSendGroupLetters.Index = 1
        Me.miSendGroupLetters.Text = "Send &Form Letters"
        '
        'miVendorReports
        '
        Me.miVendorReports.Index = 2
        Me.miVendorReports.Text = "&Reports"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'miEBTRedemption
        '
        Me.miEBTRedemption.Index = 4
        Me.miEBTRedemption.Text = "&EBT Redemption Data"
        '
        'miSendEbtVendorFile
        '
        Me.miSendEbtVendorFile.Index = 5
        Me.miSendEbtVendorFile.Text = "&Send EBT Vendor File"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 6
        Me.MenuItem18.Text = "-"
        '
        'miExitVendorApp
        '
        Me.miExitVendorApp.Index = 7
        Me.miExitVendorApp.Text = "E&xit"
        '
        'mnuVendorList
        '
        Me.mnuVendorList.Index = 1
        Me.mnuVendorList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCreateNewApplicant, Me.MenuItem2, Me.miSendOnlinePriceSurvey, Me.MenuItem3, Me.miTraining, Me.miTelephoneCall, Me.miAttachDocument, Me.MenuItem10, Me.miOpenVendorFolder})
        Me.mnuVendorList.Text = "&Vendor List"
        '
        'miCreateNewApplicant
        '
        Me.miCreateNewApplicant.Index = 0
        Me.miCreateNewApplicant.Text = "&Create New Applicant"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'miSendOnlinePriceSurvey
        '
        Me.miSendOnlinePriceSurvey.Index = 2
        Me.miSendOnlinePriceSurvey.Text = "&Price Survey"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'miTraining
        '
        Me.miTraining.Index = 4
        Me.miTraining.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miScheduleTraining, Me.miTrainingAttended})
        Me.miTraining.Text = "&Training"
        '
        'miScheduleTraining
        '
        Me.miScheduleTraining.Index = 0
        Me.miScheduleTraining.Text = "&Schedule Training"
        '
        'miTrainingAttended
        '
        Me.miTrainingAttended.Index = 1
        Me.miTrainingAttended.Text = "&Training Attended"
        '
        'miTelephoneCall
        '
        Me.miTelephoneCall.Enabled = False
        Me.miTelephoneCall.Index = 5
        Me.miTelephoneCall.Text = "&Log Telephone Call"
        '
        'miAttachDocument
        '
        Me.miAttachDocument.Enabled = False
        Me.miAttachDocument.Index = 6
        Me.miAttachDocument.Text = "Attach &Document"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 7
        Me.MenuItem10.Text = "-"
        '
        'miOpenVendorFolder
        '
        Me.miOpenVendorFolder.Index = 8
        Me.miOpenVendorFolder.Text = "&Open Vendor Folder"
        '
        'mnuActivities
        '
        Me.mnuActivities.Index = 2
        Me.mnuActivities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miManageAlerts, Me.miMonitoringVisitManagement, Me.MenuItem9, Me.miBankExceptions, Me.MenuItem14, Me.miPeerGroupManagement, Me.miDirectShipManagement, Me.MenuItem4, Me.MenuItem1, Me.miComplianceBuyManagement, Me.MenuItem13, Me.miManageVouchers})
        Me.mnuActivities.Text = "&Activities"
        '
        'miManageAlerts
        '
        Me.miManageAlerts.Index = 0
        Me.miManageAlerts.Text = "Manage &Alerts"
        '
        'miMonitoringVisitManagement
        '
        Me.miMonitoringVisitManagement.Index = 1
        Me.miMonitoringVisitManagement.Text = "Manage &Monitoring Visits"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "-"
        Me.MenuItem9.Visible = False
        '
        'miBankExceptions
        '
        Me.miBankExceptions.Index = 3
        Me.miBankExceptions.Text = "Manage &Bank Exceptions"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "-"
        Me.MenuItem14.Visible = False
        '
        'miPeerGroupManagement
        '
        Me.miPeerGroupManagement.Index = 5
        Me.miPeerGroupManagement.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miPeerGroupPricing, Me.miPeerGroupAssessment})
        Me.miPeerGroupManagement.Text = "Manage &Peer Groups"
        '
        'miPeerGroupPricing
        '
        Me.miPeerGroupPricing.Index = 0
        Me.miPeerGroupPricing.Text = "Peer Group &Pricing"
        '
        'miPeerGroupAssessment
        '
        Me.miPeerGroupAssessment.Index = 1
        Me.miPeerGroupAssessment.Text = "Peer Group &Assessment"
        '
        'miDirectShipManagement
        '
        Me.miDirectShipManagement.Index = 6
        Me.miDirectShipManagement.Text = "Manage Direct &Shipment Item Redemption"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 7
        Me.MenuItem4.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 8
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu_File_Criteria, Me.mnu_File_Analysis})
        Me.MenuItem1.Text = "Manage High &Risk Vendors"
        '
        'mnu_File_Criteria
        '
        Me.mnu_File_Criteria.Index = 0
        Me.mnu_File_Criteria.Text = "High Risk &Criteria"
        '
        'mnu_File_Analysis
        '
        Me.mnu_File_Analysis.Index = 1
        Me.mnu_File_Analysis.Text = "High Risk &Analysis"
        '
        'miComplianceBuyManagement
        '
        Me.miComplianceBuyManagement.Index = 9
        Me.miComplianceBuyManagement.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miComplianceParticipants, Me.miComplianceInvestigators, Me.miComplianceBuyBenefits})
        Me.miComplianceBuyManagement.Text = "Manage &Compliance Buys"
        '
        'miComplianceParticipants
        '
        Me.miComplianceParticipants.Index = 0
        Me.miComplianceParticipants.Text = "Compliance &Participants"
        '
        'miComplianceInvestigators
        '
        Me.miComplianceInvestigators.Index = 1
        Me.miComplianceInvestigators.Text = "Compliance &Investigators"
        '
        'miComplianceBuyBenefits
        '
        Me.miComplianceBuyBenefits.Index = 2
        Me.miComplianceBuyBenefits.Text = "Compliance Buy &Benefits"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 10
        Me.MenuItem13.Text = "-"
        '
        'miManageVouchers
        '
        Me.miManageVouchers.Index = 11
        Me.miManageVouchers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miLocateBatch})
        Me.miManageVouchers.Text = "Manage &Vouchers"
        '
        'miLocateBatch
        '
        Me.miLocateBatch.Index = 0
        Me.miLocateBatch.Text = "&Locate Batch"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 3
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCaptureVendorManagerSignature, Me.miManageCertificationSteps, Me.miManageCorporateOwners, Me.MenuItem15, Me.miGeographicAreaManagement, Me.MenuItem8, Me.miMaintainGroupings, Me.miMaintainClosingTriggerEvents, Me.MenuItem6, Me.miMaintainFoodPriceMultiplier, Me.miManageRetailItems, Me.miManageZones, Me.miManageCommunicationTemplates, Me.MenuItem16, Me.miWebAccess, Me.miManageOnlineApplicationParams, Me.MenuItem17, Me.miUPCMARManagement, Me.MenuItem7, Me.miManageAbove50Percent, Me.MenuItem12, Me.miActionDates, Me.miFoodInstrumentTypes})
        Me.MenuItem11.Text = "A&dministration"
        '
        'miCaptureVendorManagerSignature
        '
        Me.miCaptureVendorManagerSignature.Index = 0
        Me.miCaptureVendorManagerSignature.Text = "Capture &Vendor Manager Signature"
        '
        'miManageCertificationSteps
        '
        Me.miManageCertificationSteps.Index = 1
        Me.miManageCertificationSteps.Text = "Manage Authorization &Steps"
        '
        'miManageCorporateOwners
        '
        Me.miManageCorporateOwners.Index = 2
        Me.miManageCorporateOwners.Text = "Manage C&orporate Parents"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 3
        Me.MenuItem15.Text = "-"
        '
        'miGeographicAreaManagement
        '
        Me.miGeographicAreaManagement.Index = 4
        Me.miGeographicAreaManagement.Text = "Manage &Geographic Areas"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "-"
        '
        'miMaintainGroupings
        '
        Me.miMaintainGroupings.Index = 6
        Me.miMaintainGroupings.Text = "&Manage Event/Follow-up Groupings"
        '
        'miMaintainClosingTriggerEvents
        '
        Me.miMaintainClosingTriggerEvents.Index = 7
        Me.miMaintainClosingTriggerEvents.Text = "Manage Closing &Trigger for Events"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 8
        Me.MenuItem6.Text = "-"
        '
        'miMaintainFoodPriceMultiplier
        '
        Me.miMaintainFoodPriceMultiplier.Index = 9
        Me.miMaintainFoodPriceMultiplier.Text = "Manage &Food Price Multipliers"
        '
        'miManageRetailItems
        '
        Me.miManageRetailItems.Index = 10
        Me.miManageRetailItems.Text = "Manage &Retail Items"
        '
        'miManageZones
        '
        Me.miManageZones.Index = 11
        Me.miManageZones.Text = "Manage Corporate Parent &Zones"
        '
        'miManageCommunicationTemplates
        '
        Me.miManageCommunicationTemplates.Index = 12
        Me.miManageCommunicationTemplates.Text = "Manage &Communication Templates"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 13
        Me.MenuItem16.Text = "-"
        '
        'miWebAccess
        '
        Me.miWebAccess.Index = 14
        Me.miWebAccess.Text = "Manage &Web Access"
        '
        'miManageOnlineApplicationParams
        '
        Me.miManageOnlineApplicationParams.Index = 15
        Me.miManageOnlineApplicationParams.Text = "Manage Online Application &Parameters"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 16
        Me.MenuItem17.Text = "-"
        '
        'miUPCMARManagement
        '
        Me.miUPCMARManagement.Index = 17
        Me.miUPCMARManagement.Text = "Manage &UPC MAR"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 18
        Me.MenuItem7.Text = "-"
        '
        'miManageAbove50Percent
        '
        Me.miManageAbove50Percent.Index = 19
        Me.miManageAbove50Percent.Text = "Manage A&bove-50% Vendors"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 20
        Me.MenuItem12.Text = "-"
        '
        'miActionDates
        '
        Me.miActionDates.Index = 21
        Me.miActionDates.Text = "Manage &Action Dates"
        '
        'miFoodInstrumentTypes
        '
        Me.miFoodInstrumentTypes.Index = 22
        Me.miFoodInstrumentTypes.Text = "Manage Food &Instrument Types"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miVendorHelpTopics, Me.miAboutVendor})
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.None
        Me.mnuHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelpOnScreen.Text = "Help on &Screen"
        '
        'miVendorHelpTopics
        '
        Me.miVendorHelpTopics.Index = 1
        Me.miVendorHelpTopics.Text = "&Vendor Help Topics"
        '
        'miAboutVendor
        '
        Me.miAboutVendor.Index = 2
        Me.miAboutVendor.Text = "&About Vendor"
        '
        'tbbCommon
        '
        Me.tbbCommon.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbVendorReports, Me.tbbSystemTools, Me.tbbTelephoneCall, Me.tbbExitVendorApp, Me.tbbCreateNewApplicant, Me.tbbOpenVendorFolder})
        Me.tbbCommon.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbbCommon.Divider = False
        Me.tbbCommon.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbbCommon.DropDownArrows = True
        Me.tbbCommon.Location = New System.Drawing.Point(0, 0)
        Me.tbbCommon.Name = "tbbCommon"
        Me.tbbCommon.ShowToolTips = True
        Me.tbbCommon.Size = New System.Drawing.Size(744, 34)
        Me.tbbCommon.TabIndex = 1
        Me.tbbCommon.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbbVendorReports
        '
        Me.tbbVendorReports.ImageIndex = 0
        Me.tbbVendorReports.Name = "tbbVendorReports"
        Me.tbbVendorReports.ToolTipText = "Reports"
        '
        'tbbSystemTools
        '
        Me.tbbSystemTools.ImageIndex = 1
        Me.tbbSystemTools.Name = "tbbSystemTools"
        Me.tbbSystemTools.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbSystemTools.ToolTipText = "System Tools"
        '
        'tbbTelephoneCall
        '
        Me.tbbTelephoneCall.Name = "tbbTelephoneCall"
        Me.tbbTelephoneCall.ToolTipText = "Telephone Call"
        '
        'tbbExitVendorApp
        '
        Me.tbbExitVendorApp.ImageIndex = 2
        Me.tbbExitVendorApp.Name = "tbbExitVendorApp"
        Me.tbbExitVendorApp.ToolTipText = "Exit"
        '
        'tbbCreateNewApplicant
        '
        Me.tbbCreateNewApplicant.Name = "tbbCreateNewApplicant"
        Me.tbbCreateNewApplicant.ToolTipText = "Create New Applicant"
        '
        'tbbOpenVendorFolder
        '
        Me.tbbOpenVendorFolder.Name = "tbbOpenVendorFolder"
        Me.tbbOpenVendorFolder.ToolTipText = "Open Vendor Folder"
        '
        'ilsVendorToolbar
        '
        Me.ilsVendorToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilsVendorToolbar.ImageSize = New System.Drawing.Size(24, 24)
        Me.ilsVendorToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'staVendorList
        '
        Me.staVendorList.Location = New System.Drawing.Point(0, 386)
        Me.staVendorList.Name = "staVendorList"
        Me.staVendorList.ShowPanels = True
        Me.staVendorList.Size = New System.Drawing.Size(744, 24)
        Me.staVendorList.TabIndex = 3
        '
        'lblSocialSecurityNumber
        '
        Me.lblSocialSecurityNumber.Location = New System.Drawing.Point(412, 48)
        Me.lblSocialSecurityNumber.Name = "lblSocialSecurityNumber"
        Me.lblSocialSecurityNumber.Size = New System.Drawing.Size(124, 23)
        Me.lblSocialSecurityNumber.TabIndex = 8
        Me.lblSocialSecurityNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephoneNumber
        '
        Me.lblTelephoneNumber.Location = New System.Drawing.Point(216, 48)
        Me.lblTelephoneNumber.Name = "lblTelephoneNumber"
        Me.lblTelephoneNumber.Size = New System.Drawing.Size(104, 23)
        Me.lblTelephoneNumber.TabIndex = 6
        Me.lblTelephoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpOwnerInformation
        '
        Me.grpOwnerInformation.Controls.Add(Me.umeSSN)
        Me.grpOwnerInformation.Controls.Add(Me.lblSSN)
        Me.grpOwnerInformation.Controls.Add(Me.lblPhone)
        Me.grpOwnerInformation.Controls.Add(Me.txtMiddleName)
        Me.grpOwnerInformation.Controls.Add(Me.lblMiddleName)
        Me.grpOwnerInformation.Controls.Add(Me.txtLastName)
        Me.grpOwnerInformation.Controls.Add(Me.lblLastName)
        Me.grpOwnerInformation.Controls.Add(Me.txtFirstName)
        Me.grpOwnerInformation.Controls.Add(Me.lblFirstName)
        Me.grpOwnerInformation.Controls.Add(Me.umePhone)
        Me.grpOwnerInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOwnerInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOwnerInformation.Location = New System.Drawing.Point(12, 204)
        Me.grpOwnerInformation.Name = "grpOwnerInformation"
        Me.grpOwnerInformation.Size = New System.Drawing.Size(480, 80)
        Me.grpOwnerInformation.TabIndex = 20
        Me.grpOwnerInformation.TabStop = False
        '
        'umeSSN
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeSSN.Appearance = Appearance1
        Me.umeSSN.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeSSN.InputMask = "999-99-9999"
        Me.umeSSN.Location = New System.Drawing.Point(390, 49)
        Me.umeSSN.Name = "umeSSN"
        Me.umeSSN.Size = New System.Drawing.Size(82, 20)
        Me.umeSSN.TabIndex = 25
        Me.umeSSN.Tag = "SSN"
        Me.umeSSN.Text = "--"
        '
        'lblSSN
        '
        Me.lblSSN.Location = New System.Drawing.Point(264, 48)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(122, 23)
        Me.lblSSN.TabIndex = 8
        Me.lblSSN.Text = "Social Security Number"
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(328, 23)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(58, 23)
        Me.lblPhone.TabIndex = 6
        Me.lblPhone.Text = "Telephone"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMiddleName
        '
        Me.txtMiddleName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleName.Location = New System.Drawing.Point(237, 48)
        Me.txtMiddleName.MaxLength = 1
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(20, 20)
        Me.txtMiddleName.TabIndex = 24
        Me.txtMiddleName.Tag = "MiddleName"
        '
        'lblMiddleName
        '
        Me.lblMiddleName.Location = New System.Drawing.Point(216, 47)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(21, 23)
        Me.lblMiddleName.TabIndex = 4
        Me.lblMiddleName.Text = "MI"
        Me.lblMiddleName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(71, 25)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(186, 20)
        Me.txtLastName.TabIndex = 21
        Me.txtLastName.Tag = "LastName"
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(7, 24)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(64, 23)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(71, 48)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(96, 20)
        Me.txtFirstName.TabIndex = 23
        Me.txtFirstName.Tag = "FirstName"
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(7, 47)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(64, 23)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'umePhone
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umePhone.Appearance = Appearance2
        Me.umePhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umePhone.InputMask = "999-999-9999 "
        Me.umePhone.Location = New System.Drawing.Point(390, 24)
        Me.umePhone.Name = "umePhone"
        Me.umePhone.Size = New System.Drawing.Size(82, 20)
        Me.umePhone.TabIndex = 22
        Me.umePhone.Tag = "Phone"
        Me.umePhone.Text = "-- "
        '
        'grpCorporateParent
        '
        Me.grpCorporateParent.Controls.Add(Me.cboCorporateParent)
        Me.grpCorporateParent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCorporateParent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCorporateParent.Location = New System.Drawing.Point(504, 204)
        Me.grpCorporateParent.Name = "grpCorporateParent"
        Me.grpCorporateParent.Size = New System.Drawing.Size(232, 80)
        Me.grpCorporateParent.TabIndex = 27
        Me.grpCorporateParent.TabStop = False
        '
        'cboCorporateParent
        '
        Me.cboCorporateParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorporateParent.Enabled = False
        Me.cboCorporateParent.Location = New System.Drawing.Point(8, 32)
        Me.cboCorporateParent.Name = "cboCorporateParent"
        Me.cboCorporateParent.Size = New System.Drawing.Size(216, 21)
        Me.cboCorporateParent.TabIndex = 28
        Me.cboCorporateParent.Tag = "Corporate Parent"
        '
        'radCorporateParent
        '
        Me.radCorporateParent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radCorporateParent.Location = New System.Drawing.Point(512, 200)
        Me.radCorporateParent.Name = "radCorporateParent"
        Me.radCorporateParent.Size = New System.Drawing.Size(104, 24)
        Me.radCorporateParent.TabIndex = 26
        Me.radCorporateParent.Text = "Corporate Parent"
        '
        'radOwnerInformation
        '
        Me.radOwnerInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radOwnerInformation.Location = New System.Drawing.Point(12, 200)
        Me.radOwnerInformation.Name = "radOwnerInformation"
        Me.radOwnerInformation.Size = New System.Drawing.Size(112, 24)
        Me.radOwnerInformation.TabIndex = 19
        Me.radOwnerInformation.Text = "Owner Information"
        '
        'lstPeerGroup
        '
        Me.lstPeerGroup.FormattingEnabled = True
        Me.lstPeerGroup.Location = New System.Drawing.Point(124, 136)
        Me.lstPeerGroup.Name = "lstPeerGroup"
        Me.lstPeerGroup.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstPeerGroup.Size = New System.Drawing.Size(125, 56)
        Me.lstPeerGroup.TabIndex = 7
        Me.lstPeerGroup.Tag = PeerGroupMappingColumn
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.Location = New System.Drawing.Point(48, 136)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(68, 23)
        Me.lblPeerGroup.TabIndex = 38
        Me.lblPeerGroup.Text = PeerGroupHeaderText
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSNAPNumber
        '
        Me.txtSNAPNumber.Location = New System.Drawing.Point(124, 112)
        Me.txtSNAPNumber.MaxLength = 15
        Me.txtSNAPNumber.Name = "txtSNAPNumber"
        Me.txtSNAPNumber.Size = New System.Drawing.Size(101, 20)
        Me.txtSNAPNumber.TabIndex = 5
        '
        'lblSNAPNumber
        '
        Me.lblSNAPNumber.Location = New System.Drawing.Point(4, 108)
        Me.lblSNAPNumber.Name = "lblSNAPNumber"
        Me.lblSNAPNumber.Size = New System.Drawing.Size(112, 23)
        Me.lblSNAPNumber.TabIndex = 36
        Me.lblSNAPNumber.Text = "SNAP Number"
        Me.lblSNAPNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZIP
        '
        Me.lblZIP.Location = New System.Drawing.Point(312, 142)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(36, 23)
        Me.lblZIP.TabIndex = 34
        Me.lblZIP.Text = ZipCdHeaderText
        Me.lblZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Enabled = False
        Me.cboCity.Location = New System.Drawing.Point(356, 116)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(128, 21)
        Me.cboCity.TabIndex = 6
        Me.cboCity.Tag = CityNameHeaderText
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(316, 116)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(32, 23)
        Me.lblCity.TabIndex = 32
        Me.lblCity.Text = CityNameHeaderText
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Location = New System.Drawing.Point(356, 88)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(128, 21)
        Me.cboCounty.TabIndex = 4
        Me.cboCounty.Tag = NameHeaderText
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(284, 88)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(64, 23)
        Me.lblCounty.TabIndex = 30
        Me.lblCounty.Text = NameHeaderText
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Location = New System.Drawing.Point(356, 64)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(128, 20)
        Me.txtName.TabIndex = 2
        Me.txtName.Tag = NameMappingColumn
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(228, 60)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 23)
        Me.lblName.TabIndex = 28
        Me.lblName.Text = VendorNameHeaderText
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampNumber
        '
        Me.lblStampNumber.Location = New System.Drawing.Point(36, 84)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(80, 23)
        Me.lblStampNumber.TabIndex = 26
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(60, 60)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(56, 23)
        Me.lblVendorID.TabIndex = 24
        Me.lblVendorID.Text = VendorIDHeaderText
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.lbStatus)
        Me.grpStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpStatus.Location = New System.Drawing.Point(500, 56)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(140, 135)
        Me.grpStatus.TabIndex = 9
        Me.grpStatus.TabStop = False
        Me.grpStatus.Text = "Status"
        '
        'lbStatus
        '
        Me.lbStatus.FormattingEnabled = True
        Me.lbStatus.Location = New System.Drawing.Point(6, 16)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbStatus.Size = New System.Drawing.Size(128, 108)
        Me.lbStatus.TabIndex = 15
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(652, 64)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(84, 23)
        Me.btnSearch.TabIndex = 17
        Me.btnSearch.Text = "&Search"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(652, 100)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(84, 23)
        Me.btnClear.TabIndex = 18
        Me.btnClear.Text = "&Clear"
        '
        'umeVendorID
        '
        Me.umeVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.umeVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeVendorID.Location = New System.Drawing.Point(124, 60)
        Me.umeVendorID.Name = "umeVendorID"
        Me.umeVendorID.Pattern = Nothing
        Me.umeVendorID.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeVendorID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeVendorID.Size = New System.Drawing.Size(100, 20)
        Me.umeVendorID.TabIndex = 1
        Me.umeVendorID.Tag = VendorIDMappingColumn
        Me.umeVendorID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'umeZIP
        '
        Me.umeZIP.Location = New System.Drawing.Point(356, 142)
        Me.umeZIP.Mask = "99999-9999"
        Me.umeZIP.Name = "umeZIP"
        Me.umeZIP.Size = New System.Drawing.Size(72, 20)
        Me.umeZIP.TabIndex = 8
        Me.umeZIP.Tag = ZipCdHeaderText
        Me.umeZIP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'umeStampNumber
        '
        Me.umeStampNumber.BackColor = System.Drawing.SystemColors.Window
        Me.umeStampNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeStampNumber.Location = New System.Drawing.Point(124, 86)
        Me.umeStampNumber.Name = "umeStampNumber"
        Me.umeStampNumber.Pattern = Nothing
        Me.umeStampNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeStampNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeStampNumber.Size = New System.Drawing.Size(100, 20)
        Me.umeStampNumber.TabIndex = 3
        Me.umeStampNumber.Tag = "umeStampNumber"
        Me.umeStampNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'dgVendorList
        '
        Me.dgVendorList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgVendorList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgVendorList.CaptionVisible = False
        Me.dgVendorList.ColResize = False
        Me.dgVendorList.DataMember = ""
        Me.dgVendorList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgVendorList.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgVendorList.Location = New System.Drawing.Point(0, 292)
        Me.dgVendorList.Mode = WIC.Windows.Common.SelectionMode.Standard
        Me.dgVendorList.Name = "dgVendorList"
        Me.dgVendorList.ReadOnly = True
        Me.dgVendorList.Size = New System.Drawing.Size(744, 72)
        Me.dgVendorList.TabIndex = 29
        '
        'frmVendorList
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(744, 410)
        Me.Controls.Add(Me.umeStampNumber)
        Me.Controls.Add(Me.umeZIP)
        Me.Controls.Add(Me.umeVendorID)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.grpStatus)
        Me.Controls.Add(Me.lstPeerGroup)
        Me.Controls.Add(Me.lblPeerGroup)
        Me.Controls.Add(Me.txtSNAPNumber)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblSNAPNumber)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.radOwnerInformation)
        Me.Controls.Add(Me.radCorporateParent)
        Me.Controls.Add(Me.grpCorporateParent)
        Me.Controls.Add(Me.grpOwnerInformation)
        Me.Controls.Add(Me.staVendorList)
        Me.Controls.Add(Me.tbbCommon)
        Me.Controls.Add(Me.dgVendorList)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Vendor_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuCommon
        Me.MinimumSize = New System.Drawing.Size(760, 448)
        Me.Name = "frmVendorList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpOwnerInformation.ResumeLayout(False)
        Me.grpOwnerInformation.PerformLayout()
        Me.grpCorporateParent.ResumeLayout(False)
        Me.grpStatus.ResumeLayout(False)
        CType(Me.dgVendorList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
