' Gives each function a user can perform a fixed Integer value, grouped by application area
' through numeric blocks and name prefixes. Each real feature is declared once with a literal
' number, mostly under an ft prefix and an area name. It is followed by alias members that reuse
' that number by naming the base member instead of repeating the literal. Because an alias holds
' exactly its base's value, comparing or switching on any alias gives the same result as using the
' base member. The closing run from 830 on uses literal values only, with no aliases.
Namespace WIC.Security
''' <summary>
''' Represents a function that user can perform.
''' </summary>
Public Enum FeatureTypeEnum As Integer
    ''' <summary>
    ''' Zero is the default for any FeatureTypeEnum variable, so an unassigned feature reads as
    ''' ft_None and never as a real feature. Each member is identified by its explicit number, not
    ''' by its name or position. Do not renumber existing members. Give a new member an unused
    ''' value, because Visual Basic accepts duplicate values without complaint and ToString may then
    ''' return either name.
    ''' </summary>
    ft_None = 0
    ''' <summary>
    ''' Empty and None both equal 0. A variable holding ft_None therefore also compares equal to
    ''' Empty and None, and ToString on 0 may return any of these three names. Enum.Parse with
    ''' "None" or "Empty" yields the same 0.
    ''' </summary>
    Empty = ft_None
    None = ft_None
    ' Vendor
    ftVendor_LogApplication = 2
    ''' <summary>
    ''' An alias names its base member instead of repeating the literal 2. If the base were given
    ''' another number, every alias written this way would move with it.
    ''' </summary>
    CreateNewApplicant = ftVendor_LogApplication
    ftVendor_Complaint = 3
    ftVendor_ComplianceBuy = 4
    ''' <summary>
    ''' All four names that follow equal 4. Testing a feature against Benefit is the same test as
    ''' testing it against ftVendor_ComplianceBuy; an alias carries no value or permission of its
    ''' own.
    ''' </summary>
    Benefit = ftVendor_ComplianceBuy
    Vendor_AddStatePurchase = ftVendor_ComplianceBuy
    Vendor_frmEBTRedemption_Command_btnSave_CboEBTCompBuy = ftVendor_ComplianceBuy
    Vendors = ftVendor_ComplianceBuy
    ftVendor_ComplianceBuyReturned = 5
    ftVendor_ApplicationWizard = 6
    ftVendor_Termination = 8
    ftVendor_MonitoringVisit = 9
    Vendor_AddStoreInspection = ftVendor_MonitoringVisit
    Vendor_AddVendorVisitActivity = ftVendor_MonitoringVisit
    Vendor_AddVendorVisitEvent = ftVendor_MonitoringVisit
    ''' <summary>
    ''' A member declared without an initializer takes the previous member's value plus one. A new
    ''' line with no value placed right after Vendor_AddVendorVisitEvent (9) would become 10, the
    ''' same as ftVendor_StampReplacement, and the compiler would accept it. Give every new member a
    ''' literal.
    ''' </summary>
    ftVendor_StampReplacement = 10
    ftVendor_LetterSent = 12
    ''' <summary>
    ''' This alias carries the Tracking prefix yet resolves to ftVendor_LetterSent (12). An alias's
    ''' prefix does not show which area's number it stands for; only its right-hand side does.
    ''' </summary>
    Tracking_AddAchievedAgeOutLetter = ftVendor_LetterSent
    Vendor_AddMudLetter = ftVendor_LetterSent
    Vendor_AddSendLeadLetter = ftVendor_LetterSent
    ftVendor_ViolationFound = 13
    Vendor_AddViolation = ftVendor_ViolationFound
    ftVendor_SanctionAssessed = 14
    VendorEventsSanctions = ftVendor_SanctionAssessed
    ftVendor_VendorDenial = 15
    ftVendor_StampIssuance = 16
    ftVendor_SignaturePageReturned = 17
    ftVendor_ApprovedChecks = 18
    ftVendor_SpecialTraining = 19
    CreateCustomSchedules = ftVendor_SpecialTraining
    ftVendor_ApprovedChecksAdjustedPay = 21
    ftVendor_NotApprovedChecks = 22
    ftVendor_Hearing = 23
    ''' <summary>
    ''' Tracking_AdministrativeHearing resolves to 23. ftVendor_AdministrativeReviewDecision (623)
    ''' and ftVendor_AdministrativeReview (624), declared much later, are separate values, so this
    ''' alias matches neither.
    ''' </summary>
    Tracking_AdministrativeHearing = ftVendor_Hearing
    ftVendor_Disqualification = 25
    ftVendor_FinesCollected = 26
    ftVendor_FirstDenyLetterReturned = 27
    ftVendor_RescheduledHearingDate = 28
    ftVendor_ComplaintResolved = 29
    ftVendor_SecondDenyLetterReturned = 30
    ftVendor_AnnualTrainingScheduled = 31
    ScheduleTrainingCreating = ftVendor_AnnualTrainingScheduled
    ftVendor_AnnualTrainingAttended = 32
    ''' <summary>
    ''' MarkGroupTrainingAttendance is 32, MarkCustomAttendance below is 39, and
    ''' MarkPeerGroupTrainingAttendance near the end has its own value, 848. Names that look alike
    ''' here do not share numbers.
    ''' </summary>
    MarkGroupTrainingAttendance = ftVendor_AnnualTrainingAttended
    ftVendor_NewVendorTrainingScheduled = 35
    ftVendor_NewVendorTrainingAttended = 36
    ftVendor_StampReturned = 37
    ftVendor_Probation = 38
    ftVendor_SpecialTrainingAttended = 39
    MarkCustomAttendance = ftVendor_SpecialTrainingAttended
    ftVendor_TerminateStamp = 46
    ftVendor_Reinstate = 48
    ftVendor_Telephone = 51
    UpdateVendor = ftVendor_Telephone
    ftVendor_NewVendorAuthorization = 52
    ''' <summary>
    ''' ftVendor_TerminationFollowup (56) closes the first Vendor block. Clinic starts at 101, so 57
    ''' to 100 are unused.
    ''' </summary>
    ftVendor_TerminationFollowup = 56

    ' Clinic
    ftClinic_GeneralClientInformation = 101
    ParticipantInformation = ftClinic_GeneralClientInformation
    ''' <summary>
    ''' Twelve names, the base and eleven aliases, all equal 102. Enum.GetNames lists each of them
    ''' separately, and ToString on 102 may return any one of them, so code should compare values
    ''' rather than the strings produced.
    ''' </summary>
    ftClinic_Appointments = 102
    Appointment = ftClinic_Appointments
    Appointments = ftClinic_Appointments
    CasAppointments = ftClinic_Appointments
    frmAppointmentsToSchedule = ftClinic_Appointments
    MarkAppointmentKept = ftClinic_Appointments
    MissedAppointmentsFollowUp = ftClinic_Appointments
    ParticipantAppointmentManage = ftClinic_Appointments
    ScheduleAppointments = ftClinic_Appointments
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so a new member spelled ScheduleCommand would clash
    ''' with schedulecommand. Enum.Parse, however, is case-sensitive unless told to ignore case, so
    ''' "ScheduleCommand" would not parse without that option.
    ''' </summary>
    schedulecommand = ftClinic_Appointments
    ScheduleMaintenance = ftClinic_Appointments
    SchedulerAccess = ftClinic_Appointments
    ftClinic_Household = 103
    ChangeHouseholdNumber = ftClinic_Household
    CreateNewHousehold = ftClinic_Household
    CreateNewMember = ftClinic_Household
    ftClinic_Demographics = 104
    CasDemographics = ftClinic_Demographics
    Checklist_Demographics = ftClinic_Demographics
    DemographicsInformation = ftClinic_Demographics
    InitialContact = ftClinic_Demographics
    ParticipantDemographic = ftClinic_Demographics
    ''' <summary>
    ''' ParticipantManagement resolves to ftClinic_Demographics (104). The two
    ''' ftParticipantManagement_ members near the end, 826 and 827, are different values, so this
    ''' alias does not match them.
    ''' </summary>
    ParticipantManagement = ftClinic_Demographics
    ftClinic_OnsiteGroup = 105
    ChangeOnPremisesAttendance = ftClinic_OnsiteGroup
    ClinicOnSiteGroupCreditClass = ftClinic_OnsiteGroup
    SupportFunctions = ftClinic_OnsiteGroup
    ToggleParticipantOnsite = ftClinic_OnsiteGroup
    ftClinic_CheckIssuance = 106
    CanUsePaperCheck = ftClinic_CheckIssuance
    CasChecksHistory = ftClinic_CheckIssuance
    certificationGuidedScriptIssueChecks = ftClinic_CheckIssuance
    Checks = ftClinic_CheckIssuance
    FoodInstrument = ftClinic_CheckIssuance
    FoodInstruments = ftClinic_CheckIssuance
    MigrantClinic = ftClinic_CheckIssuance
    ProvideFoodInstruments = ftClinic_CheckIssuance
    UpcomingBenefits = ftClinic_CheckIssuance
    ftClinic_CPAAlerts = 107
    CalculatePA = ftClinic_CPAAlerts
    CriticalParticipantAlertsSummary = ftClinic_CPAAlerts
    ftClinic_Alerts = 108
    ALERTS = ftClinic_Alerts
    Household_Status_View_Alerts = ftClinic_Alerts
    HouseholdAlerts = ftClinic_Alerts
    ManageHouseholdAlerts = ftClinic_Alerts
    Participant_MaintainHouseholdAlert = ftClinic_Alerts
    ParticipantAlertsSummary = ftClinic_Alerts
    ParticipantManageAlerts = ftClinic_Alerts
    VendorViewFarmersMarketSummary = ftClinic_Alerts
    ftClinic_Prescreening = 109
    ftClinic_ParticipantTransferHistory = 110
    ParticipantTransfers = ftClinic_ParticipantTransferHistory
    ftClinic_BreastpumpMgmt = 111
    ftClinic_WaitingList = 112
    VIEW_WAITING_LIST_ID = ftClinic_WaitingList
    ViewWaitingList = ftClinic_WaitingList
    WaitingListTracking = ftClinic_WaitingList
    ftClinic_TransferParticipant = 113
    ParticipantTransfer = ftClinic_TransferParticipant
    TransferParticipant = ftClinic_TransferParticipant
    ftClinic_Certification = 114
    CertificationFunction = ftClinic_Certification
    CertifyScreen = ftClinic_Certification
    frmIneligibleCertification = ftClinic_Certification
    RemoveIncompleteCertification = ftClinic_Certification
    ViewCert = ftClinic_Certification
    ''' <summary>
    ''' RiskFactors and the other aliases here are 115. MaintRiskFactors and MODIFY_RISK_FACTOR
    ''' further down equal ftRefUtil_RiskFactors (737), a distinct feature.
    ''' </summary>
    ftClinic_RiskFactors = 115
    CasRiskFactors = ftClinic_RiskFactors
    CertificationGuidedScriptRiskFactors = ftClinic_RiskFactors
    CertificationRiskFactor = ftClinic_RiskFactors
    RiskFactorDetailsSection = ftClinic_RiskFactors
    RiskFactors = ftClinic_RiskFactors
    RisksInformation = ftClinic_RiskFactors
    ftClinic_VOCCertification = 116
    CertificationsWithFoodInstruments = ftClinic_VOCCertification
    CertifyFromVOC = ftClinic_VOCCertification
    ftClinic_SOAP = 117
    CertificationGuidedScriptSoapNote = ftClinic_SOAP
    NOTE_SOAP = ftClinic_SOAP
    StateSOAPNote = ftClinic_SOAP
    ftClinic_BreastFeeding = 118
    RevockBreastfeedingStatus = ftClinic_BreastFeeding
    ''' <summary>
    ''' The NOTE_ names are spread over several values: NOTE_SOAP is 117, NOTE_GENERAL 119, NOTE_CMH
    ''' 137, NOTE_BREASTFEEDING 146 and NOTE_MANAGEMENT 616. The plain alias Notes, declared later,
    ''' is ftVendor_Notes (680).
    ''' </summary>
    ftClinic_General = 119
    Copy_Alert_To_Note_Button = ftClinic_General
    CREATE_NOTES = ftClinic_General
    MessagesNotesEdit = ftClinic_General
    MessagesNotesView = ftClinic_General
    NOTE_GENERAL = ftClinic_General
    Participant_MaintainNotes = ftClinic_General
    Participant_ViewNotes = ftClinic_General
    ParticipantNotes = ftClinic_General
    ftClinic_IncomeHistory = 120
    CasIncome = ftClinic_IncomeHistory
    IncomeContact = ftClinic_IncomeHistory
    MonthlyIncomeAndVerification = ftClinic_IncomeHistory
    ''' <summary>
    ''' Height, weight and blood values are split three ways: ftClinic_HeightWeightBlood and Vitals
    ''' are 121, ftClinic_HeightWeight is 139 and ftClinic_Bloodwork is 140.
    ''' </summary>
    ftClinic_HeightWeightBlood = 121
    CertificationGuidedScriptHWB = ftClinic_HeightWeightBlood
    HeightWeightBloodWorks = ftClinic_HeightWeightBlood
    StateHWB = ftClinic_HeightWeightBlood
    Vitals = ftClinic_HeightWeightBlood
    ftClinic_Immunizations = 122
    AdministerUpdateParticipantImmStatus = ftClinic_Immunizations
    CasImmunizations = ftClinic_Immunizations
    CertificationGuidedScriptImmunization = ftClinic_Immunizations
    Immunization = ftClinic_Immunizations
    Immunizations = ftClinic_Immunizations
    IMZ_TAB = ftClinic_Immunizations
    StateImmunization = ftClinic_Immunizations
    ftClinic_Referrals = 123
    BelrerelDentalReferral = ftClinic_Referrals
    CasReferrals = ftClinic_Referrals
    CertificationGuidedScriptReferral = ftClinic_Referrals
    DalroRenDirectReferral = ftClinic_Referrals
    Referrals = ftClinic_Referrals
    StateReferral = ftClinic_Referrals
    ftClinic_VENA = 124
    CertificationGuidedScriptVENA = ftClinic_VENA
    StateVena = ftClinic_VENA
    Vena = ftClinic_VENA
    VenaDocument = ftClinic_VENA
    VenaInformation = ftClinic_VENA
    ftClinic_Nutrition = 125
    CasNutritionEducation = ftClinic_Nutrition
    CertificationGuidedScriptNutritionEducation = ftClinic_Nutrition
    Contacts = ftClinic_Nutrition
    CounselingSession = ftClinic_Nutrition
    EducationContactAddUpdate = ftClinic_Nutrition
    NutritionAssessmentContacts = ftClinic_Nutrition
    NutritionEducation = ftClinic_Nutrition
    ftClinic_FoodPrescriptions = 126
    CasFoodInstrumentPrescription = ftClinic_FoodPrescriptions
    CertificationGuidedScriptFoodPrescription = ftClinic_FoodPrescriptions
    Food_Prescription = ftClinic_FoodPrescriptions
    ''' <summary>
    ''' FoodPackage is 126. FoodPackages, declared among the Reference Utility members, equals
    ''' ftRefUtil_DefaultFoodPackage (721), so the singular and plural names are different features.
    ''' FoodInstrument and FoodInstruments, by contrast, are both 106.
    ''' </summary>
    FoodPackage = ftClinic_FoodPrescriptions
    FoodPackage_636 = ftClinic_FoodPrescriptions
    FoodPrescription = ftClinic_FoodPrescriptions
    FoodPrescriptions = ftClinic_FoodPrescriptions
    MaintainInfantFoods = ftClinic_FoodPrescriptions
    ManualFoodPrescription = ftClinic_FoodPrescriptions
    ParticipantFolder_Enrollment_Food_Instrument = ftClinic_FoodPrescriptions
    ParticipantFoodPackageIII = ftClinic_FoodPrescriptions
    PrescriptionDeletion = ftClinic_FoodPrescriptions
    ftClinic_HealthInformation = 127
    Assessments = ftClinic_HealthInformation
    CasHealthInformation = ftClinic_HealthInformation
    DWHealthInformation = ftClinic_HealthInformation
    Health_Information = ftClinic_HealthInformation
    HealthInformation = ftClinic_HealthInformation
    InfantsBornfromThisPregnancy = ftClinic_HealthInformation
    ''' <summary>
    ''' Participant and ParticipantData equal 127. ParticipantInformation above is 101,
    ''' ParticipantFolder below is 148, and ParticipantFolder_Enrollment_Food_Instrument is 126.
    ''' </summary>
    Participant = ftClinic_HealthInformation
    ParticipantData = ftClinic_HealthInformation
    ParticipantPostbirthSummaryFolder = ftClinic_HealthInformation
    PostPartumData = ftClinic_HealthInformation
    PrePregnancyBMI = ftClinic_HealthInformation
    UpdateHealthInfo = ftClinic_HealthInformation
    ''' <summary>
    ''' These protected-alert names resolve to 129, not to ftClinic_Alerts (108).
    ''' Household_Status_View_Alerts is 108 while Household_Status_View_Protected_Alerts is 129, so
    ''' a check against one never matches the other.
    ''' </summary>
    ftClinic_ProtectedAlert = 129
    Household_Status_View_Protected_Alerts = ftClinic_ProtectedAlert
    PROTECTED_ALERTS = ftClinic_ProtectedAlert
    SecureAlert = ftClinic_ProtectedAlert
    ftClinic_BreastfeedingContacts = 130
    BfPcContactMgmtScreen = ftClinic_BreastfeedingContacts
    BreastfeedingPeerCounselorContactInfo = ftClinic_BreastfeedingContacts
    ftClinic_CPAFollowUp = 131
    CertificationGuidedScriptCPAFollowup = ftClinic_CPAFollowUp
    CPAFollowUpMemberCertStart = ftClinic_CPAFollowUp
    ReviewCpaFollowupLoginInfo = ftClinic_CPAFollowUp
    ftClinic_ParticipantStatus = 132
    TerminateParticipantFolder = ftClinic_ParticipantStatus
    ftClinic_BreastfeedingItemIssuance = 135
    BreastfeedingItemIssuanceHistory = ftClinic_BreastfeedingItemIssuance
    IssueBreastfeedingItems = ftClinic_BreastfeedingItemIssuance
    WeighCounsel = ftClinic_BreastfeedingItemIssuance
    ftClinic_ProduceVOC = 136
    VocDocument = ftClinic_ProduceVOC
    ftClinic_ProtectHealthNote = 137
    NOTE_CMH = ftClinic_ProtectHealthNote
    Participant_MaintainSensitiveInfoInNotes = ftClinic_ProtectHealthNote
    ftClinic_IncomeCalculator = 138
    EstimatedMonthlyIncome = ftClinic_IncomeCalculator
    IncomeCalculationWorksheet = ftClinic_IncomeCalculator
    IncomeCalculator = ftClinic_IncomeCalculator
    ftClinic_HeightWeight = 139
    CasHeightWeightHistory = ftClinic_HeightWeight
    HistoricalHeightWeight = ftClinic_HeightWeight
    ftClinic_Bloodwork = 140
    ftClinic_NotesforDay = 141
    CalendarNote = ftClinic_NotesforDay
    ftClinic_ScanDocument = 142
    DocumentImageScan = ftClinic_ScanDocument
    ScanDocument = ftClinic_ScanDocument
    ftClinic_BreastfeedingNotes = 146
    NOTE_BREASTFEEDING = ftClinic_BreastfeedingNotes
    ftClinic_ParticipantFolder = 148
    OpenParticipantFolder = ftClinic_ParticipantFolder
    ParticipantFolder = ftClinic_ParticipantFolder
    ftClinic_Clinic = 149
    ClinicApplication = ftClinic_Clinic
    ''' <summary>
    ''' Report names resolve to different areas. Reports is 150, FMReports is 602, ReportsRun is
    ''' 321, and FoodDistributionReports and InventoryInventoryReport are 824.
    ''' </summary>
    ftClinic_GenerateReports = 150
    Reports = ftClinic_GenerateReports
    ftClinic_BatchIssueResolution = 151
    BATCH_ISSUE_RESOLUTION = ftClinic_BatchIssueResolution
    BatchIssue = ftClinic_BatchIssueResolution
    BatchIssueBenefit = ftClinic_BatchIssueResolution
    BatchIssueResolution = ftClinic_BatchIssueResolution
    WIC0026 = ftClinic_BatchIssueResolution

    ' Admin
    ftAdmin_BuildMasterCalendar = 200
    AppointmentResources = ftAdmin_BuildMasterCalendar
    BuildMasterCalendar = ftAdmin_BuildMasterCalendar
    ftAdmin_LocalAgencyOutreach = 201
    LocalAgencyOutreach = ftAdmin_LocalAgencyOutreach

    ' State Office
    ftStateOffice_StateOffice = 300
    StateOfficeApplication = ftStateOffice_StateOffice
    ftStateOffice_FoodInstrumentDisposition = 304
    EBTFoodInstrumentIssuance = ftStateOffice_FoodInstrumentDisposition
    FoodInstrumentDisposition = ftStateOffice_FoodInstrumentDisposition
    ftStateOffice_EstimatedCaseload = 305
    ClinicCaseload = ftStateOffice_EstimatedCaseload
    STATE_OVERHEAD = ftStateOffice_EstimatedCaseload
    ftStateOffice_CountyCaseload = 306
    CountyCaseload = ftStateOffice_CountyCaseload
    ftStateOffice_PurchaseOrder = 307
    ManageOrders = ftStateOffice_PurchaseOrder
    OrderItem = ftStateOffice_PurchaseOrder
    OrderManagement = ftStateOffice_PurchaseOrder
    ftStateOffice_ParticipantInvestigationResults = 308
    BreastfeedingParticipant = ftStateOffice_ParticipantInvestigationResults
    DuplicateParticipantInvestigation = ftStateOffice_ParticipantInvestigationResults
    ftStateOffice_BreastpumpConsignment = 309
    ManageConsignedBreastpumps = ftStateOffice_BreastpumpConsignment
    ViewInventory = ftStateOffice_BreastpumpConsignment
    ftStateOffice_AssignedCaseload = 310
    AssignedCaseload = ftStateOffice_AssignedCaseload
    StaffAssignClinicCaseload = ftStateOffice_AssignedCaseload
    StaffMemberStatus = ftStateOffice_AssignedCaseload
    ftStateOffice_EstimatedEligibleCaseload = 311
    EstimatedEligibleCaseload = ftStateOffice_EstimatedEligibleCaseload
    EstimatedEligibleCaseloadEdit = ftStateOffice_EstimatedEligibleCaseload
    ''' <summary>
    ''' 612 sits in the Financial and EBT numbering, although this member is grouped under State
    ''' Office. The very next member drops back to 312, so the number alone does not tell a
    ''' feature's area.
    ''' </summary>
    ftStateOffice_InventoryManagement = 612
    ''' <summary>
    ''' Inventory and ManageInventory are 612. ViewInventory is 309, BreastfeedingInventory 313,
    ''' InventoryAudit 627 and DirectDistributionInventory 777, so each inventory name matches only
    ''' its own feature.
    ''' </summary>
    Inventory = ftStateOffice_InventoryManagement
    ManageInventory = ftStateOffice_InventoryManagement
    ftStateOffice_PackagingConfiguration = 312
    IBPackage = ftStateOffice_PackagingConfiguration
    INVENTORY_PACKAGE_CONFIGURATION = ftStateOffice_PackagingConfiguration
    OrderAndConfirmInventory = ftStateOffice_PackagingConfiguration
    ftStateOffice_BreastfeedingInventoryReports = 313
    BreastfeedingInventory = ftStateOffice_BreastfeedingInventoryReports
    ftStateOffice_ProductList = 314
    CATEGORY_CLASSIFICATION = ftStateOffice_ProductList
    IBProduct = ftStateOffice_ProductList
    ProductList = ftStateOffice_ProductList
    ProductMaintenance = ftStateOffice_ProductList
    ftStateOffice_ManufacturerList = 315
    BrMaint = ftStateOffice_ManufacturerList
    IBManufacturer = ftStateOffice_ManufacturerList
    ManufacturerList = ftStateOffice_ManufacturerList
    ftStateOffice_ManufacturerBrandList = 316
    IBManufacturerBrand = ftStateOffice_ManufacturerBrandList
    ManufacturerBrandList = ftStateOffice_ManufacturerBrandList
    ProductMenu = ftStateOffice_ManufacturerBrandList
    ftStateOffice_ManufacturerBrandTypeList = 317
    BrandTypeMaint = ftStateOffice_ManufacturerBrandTypeList
    IBManufacturerBrandType = ftStateOffice_ManufacturerBrandTypeList
    ManufacturerBrandTypeList = ftStateOffice_ManufacturerBrandTypeList
    ftStateOffice_SupplierList = 318
    IBSupplier = ftStateOffice_SupplierList
    SupplierList = ftStateOffice_SupplierList
    SupplierManagement = ftStateOffice_SupplierList
    ftStateOffice_LocationList = 319
    IBLocation = ftStateOffice_LocationList
    LocationList = ftStateOffice_LocationList
    ftStateOffice_RecordReplacementItem = 320
    Replacement = ftStateOffice_RecordReplacementItem
    ftStateOffice_GenerateReports = 321
    MaintainVariousTypesOfReports = ftStateOffice_GenerateReports
    ReportsRun = ftStateOffice_GenerateReports
    ftStateOffice_DirectShipManagement = 322
    ''' <summary>
    ''' ManageDirectShipment is 322. The similarly named DirectShipment equals
    ''' ftVendor_DirectShipManagement (814).
    ''' </summary>
    ManageDirectShipment = ftStateOffice_DirectShipManagement
    ftStateOffice_PotentialDuplicateParticipants = 323
    ''' <summary>
    ''' NewCreateParticipant is 323, while PotentialDuplicateScreen just below is 324.
    ''' </summary>
    NewCreateParticipant = ftStateOffice_PotentialDuplicateParticipants
    ''' <summary>
    ''' This SysAdmin feature is numbered inside the State Office run, next to
    ''' ftStateOffice_PotentialDuplicateParticipants (323). The two are distinct values.
    ''' </summary>
    ftSysAdmin_PotentialDuplicateParticipants = 324
    PotentialDuplicateScreen = ftSysAdmin_PotentialDuplicateParticipants

    ' Application Administration
    ftApplicationAdministration_WicManagementConsole = 400
    GENERAL = ftApplicationAdministration_WicManagementConsole
    ''' <summary>
    ''' 408 is declared ahead of 401, so declaration order is not numeric order. Enum.GetValues
    ''' returns members sorted by value, not in the order written here.
    ''' </summary>
    ftApplicationAdministration_WicSystemAdministration = 408
    ''' <summary>
    ''' Users, StaffingAssignments and the other aliases here are 401. WicMgmtConsole_Roles is 402,
    ''' and WicMgmtConsole_SecuritySettings near the end is a separate literal, 852.
    ''' </summary>
    ftApplicationAdministration_SecurityUsers = 401
    StaffingAssignments = ftApplicationAdministration_SecurityUsers
    uclsTreeLocation_Staff_Assignments_Inactivate_LocationWithFutureEndDate = ftApplicationAdministration_SecurityUsers
    Users = ftApplicationAdministration_SecurityUsers
    WicMgmtConsole_Users = ftApplicationAdministration_SecurityUsers
    ftApplicationAdministration_SecurityRoles = 402
    Permissions = ftApplicationAdministration_SecurityRoles
    WicMgmtConsole_Roles = ftApplicationAdministration_SecurityRoles
    ftApplicationAdministration_AgencySettings = 403
    AgencySettings = ftApplicationAdministration_AgencySettings
    ftApplicationAdministration_ClinicInformation = 404
    ClinicDefaults = ftApplicationAdministration_ClinicInformation
    ClinicInformation = ftApplicationAdministration_ClinicInformation
    ClinicInformationMaintenance = ftApplicationAdministration_ClinicInformation
    ftApplicationAdministration_MaintainLocalUseCaption = 405
    ''' <summary>
    ''' AppAdmin resolves to 405, not to the console value 400 that GENERAL carries.
    ''' </summary>
    AppAdmin = ftApplicationAdministration_MaintainLocalUseCaption
    LocalUseCodeAnswers = ftApplicationAdministration_MaintainLocalUseCaption
    ParticipantSurvey = ftApplicationAdministration_MaintainLocalUseCaption
    ftApplicationAdministration_Organizations = 406
    Organization = ftApplicationAdministration_Organizations
    Organizations = ftApplicationAdministration_Organizations
    OrganizationsSecurity = ftApplicationAdministration_Organizations
    ftApplicationAdministration_Programs = 407
    Program = ftApplicationAdministration_Programs
    Programs = ftApplicationAdministration_Programs
    ''' <summary>
    ''' 204 and 205 fall among the Admin 2xx values, even though these members carry the Application
    ''' Administration prefix.
    ''' </summary>
    ftApplicationAdministration_MedicalClinics = 204
    MedicalClinic = ftApplicationAdministration_MedicalClinics
    SYSTEM_DATA_MAINT = ftApplicationAdministration_MedicalClinics
    ftApplicationAdministration_MedicalProviders = 205
    MAINTAIN_MEDICAL_PROVIDER = ftApplicationAdministration_MedicalProviders
    MedicalProviders = ftApplicationAdministration_MedicalProviders
    ''' <summary>
    ''' With 409 to 412 added, every value from 400 to 412 is used by this block.
    ''' </summary>
    ftApplicationAdministration_EventLogs = 409
    ApplicationEventLog = ftApplicationAdministration_EventLogs
    ftApplicationAdministration_SystemAccessLogs = 410
    AccessLog = ftApplicationAdministration_SystemAccessLogs
    SystemAccessLog = ftApplicationAdministration_SystemAccessLogs
    ViewSystemAccessLog = ftApplicationAdministration_SystemAccessLogs
    ftApplicationAdministration_DataSyncHistory = 411
    DataSyncHistory = ftApplicationAdministration_DataSyncHistory
    ftApplicationAdministration_ResetPassword = 412
    ResetPassword = ftApplicationAdministration_ResetPassword

    ' Financial Management
    ftFinancialManagement_FinancialManagement = 600
    FinancialManagement = ftFinancialManagement_FinancialManagement
    ''' <summary>
    ''' MainMenu resolves to the Financial Management value 600.
    ''' </summary>
    MainMenu = ftFinancialManagement_FinancialManagement
    ftFinancialManagement_Journal = 601
    FMJournal = ftFinancialManagement_Journal
    PostJournal = ftFinancialManagement_Journal
    ftFinancialManagement_FinancialReports = 602
    FMReports = ftFinancialManagement_FinancialReports
    ftFinancialManagement_FinancialAccountInquiry = 603
    ftFinancialManagement_AccountingSchedule = 604
    FMAcctSchedList = ftFinancialManagement_AccountingSchedule
    ftFinancialManagement_Funds = 605
    FMFundsList = ftFinancialManagement_Funds
    ftFinancialManagement_FinancialAccounts = 606
    ADD_EDIT_FIN_ACCOUNTS_FEATURE_ID = ftFinancialManagement_FinancialAccounts
    FMFinAcctsList = ftFinancialManagement_FinancialAccounts
    ftFinancialManagement_NaturlAccounts = 607
    FMNaturalAcctsList = ftFinancialManagement_NaturlAccounts
    Foodline = ftFinancialManagement_NaturlAccounts
    ftFinancialManagement_FinancialStatements = 608
    FMFinStatementList = ftFinancialManagement_FinancialStatements
    ''' <summary>
    ''' The Rebates features take 609 and 610 inside the Financial Management run, so the name
    ''' prefix and the number range do not match here.
    ''' </summary>
    ftRebates_RebateSuppliers = 609
    ''' <summary>
    ''' FMJournalRebateSuppliers shares the FMJournal beginning but equals 609, not
    ''' ftFinancialManagement_Journal (601).
    ''' </summary>
    FMJournalRebateSuppliers = ftRebates_RebateSuppliers
    RebateSchedules = ftRebates_RebateSuppliers
    SupplierandProductManagement = ftRebates_RebateSuppliers
    ftRebates_RebateSupplierAccount = 610
    FMJournalRebSuppAccount = ftRebates_RebateSupplierAccount
    RebateSupplierAccount = ftRebates_RebateSupplierAccount
    ftFinancialManagement_BankExceptions = 611
    ''' <summary>
    ''' FMBankExceptions is 611. The alias BankExceptions, declared later, is
    ''' ftVendor_BankExceptions (683).
    ''' </summary>
    FMBankExceptions = ftFinancialManagement_BankExceptions
    ProcessBankingFile = ftFinancialManagement_BankExceptions
    ResolveBankingException = ftFinancialManagement_BankExceptions

    ' EBT
    ftClinic_EBTFoodAdjustmentWizard = 617
    EBTFoodAdjustmentWizard = ftClinic_EBTFoodAdjustmentWizard
    ftClinic_EBTAccountSetup = 614
    EBTAccountBalance = ftClinic_EBTAccountSetup
    EBTDebitCardFeature = ftClinic_EBTAccountSetup
    EBTHouseholdDemographics = ftClinic_EBTAccountSetup
    ParticipantEbtAvailREADONLY = ftClinic_EBTAccountSetup
    UserAccountEBT = ftClinic_EBTAccountSetup
    VendorGuidedScriptEBTHouseholdDemo = ftClinic_EBTAccountSetup
    ftClinic_EBTBenefitsIssuance = 615
    ''' <summary>
    ''' CanUseEBT is 615, while CanUsePaperCheck in the Clinic block is 106.
    ''' </summary>
    CanUseEBT = ftClinic_EBTBenefitsIssuance
    CertificationGuidedScriptEBTIssueChecks = ftClinic_EBTBenefitsIssuance
    ClinicEligibility = ftClinic_EBTBenefitsIssuance
    EbtManualProcessingCheckIssuance = ftClinic_EBTBenefitsIssuance
    ftClinic_SystemNote = 616
    NOTE_MANAGEMENT = ftClinic_SystemNote

    ''' <summary>
    ''' Vendor features resume here at 618, well past the first Vendor block, which ended at 56.
    ''' Code that tests Vendor membership by numeric range would miss these.
    ''' </summary>
    ftVendor_Document = 618
    VD_Documents = ftVendor_Document
    Vendor_AddImageScanDocumentEventSecured_Feature = ftVendor_Document
    Vendor_AddImagingActivity = ftVendor_Document
    Vendor_AddImagingEvent = ftVendor_Document
    Vendor_AddImagingRequestActivity = ftVendor_Document
    Vendor_AddImagingRequestEvent = ftVendor_Document
    ftVendor_ScheduleMonitoringVisit = 620
    Schedule_VendorMonitor = ftVendor_ScheduleMonitoringVisit
    ftVendor_MonitoringVisitCompleted = 621
    ftVendor_VendorClaim = 622

    ftVendor_AdministrativeReviewDecision = 623
    Tracking_AppealDecision = ftVendor_AdministrativeReviewDecision
    ftVendor_AdministrativeReview = 624
    Vendor_AddStateAgencyReview = ftVendor_AdministrativeReview

    ftVendor_InteractiveTrainingScheduled = 625
    ftVendor_InteractiveTrainingAttended = 626
    ftVendor_InventoryAudit = 627
    InventoryAudit = ftVendor_InventoryAudit
    Vendor_AddInventoryActivity = ftVendor_InventoryAudit
    Vendor_AddInventoryEvent = ftVendor_InventoryAudit
    ftVendor_InventoryAuditComplete = 628

    ''' <summary>
    ''' From 630 to 641 every value is used. 629 is unused, as are 619, 642, 643 and 647 nearby.
    ''' </summary>
    ftVendor_SnapAction = 630
    ftVendor_CivilMoneyPenalty = 631
    ftVendor_Fine = 632
    ftVendor_Rescission = 633
    ftVendor_Collection = 634
    ''' <summary>
    ''' ftVendor_AuthorizationStep is 635. AuthorizationStepManagement and AuthorizationStepsList
    ''' equal ftVendor_ManageAuthorizationSteps (641).
    ''' </summary>
    ftVendor_AuthorizationStep = 635
    ftVendor_CostContainmentVerification = 636
    ftVendor_ComplianceInvestigation = 637
    VendorComplianceInvestigationInitiation = ftVendor_ComplianceInvestigation
    VendorInitiateComplianceInvestigation = ftVendor_ComplianceInvestigation
    ftVendor_FinishComplianceInvestigation = 638
    ftVendor_CanUseDifferentSignature = 639
    ''' <summary>
    ''' The digits in this alias's name match the value it takes from
    ''' ftVendor_CanUseDifferentSignature, 639. The same holds for SpecificFeature648 and
    ''' SpecificFeature665 below.
    ''' </summary>
    SpecificFeature639 = ftVendor_CanUseDifferentSignature
    ftVendor_VendorAlerts = 640
    AlertsBeingDisplayed = ftVendor_VendorAlerts
    VendorAlert = ftVendor_VendorAlerts
    ftVendor_ManageAuthorizationSteps = 641
    AuthorizationStepManagement = ftVendor_ManageAuthorizationSteps
    AuthorizationStepsList = ftVendor_ManageAuthorizationSteps

    ftVendor_PriceSurvey = 644
    OnlinePriceSurvey = ftVendor_PriceSurvey
    ftVendor_OnlineApplication = 645
    OnlineVendorApplication = ftVendor_OnlineApplication
    ftVendor_LocateBatch = 646
    LocateBatch = ftVendor_LocateBatch

    ftVendor_CaptureVendorManagerSignature = 648
    ManagerSignature = ftVendor_CaptureVendorManagerSignature
    SpecificFeature648 = ftVendor_CaptureVendorManagerSignature
    ftVendor_CreateNewTemplate = 649
    SpecificFeature649 = ftVendor_CreateNewTemplate
    VendorCustomLetter = ftVendor_CreateNewTemplate
    ''' <summary>
    ''' FormLetters and Tracking_BatchPrintLetters are 650. The letter aliases near the top, such as
    ''' Vendor_AddSendLeadLetter, are ftVendor_LetterSent (12).
    ''' </summary>
    ftVendor_SendFormLetter = 650
    FormLetters = ftVendor_SendFormLetter
    Tracking_BatchPrintLetters = ftVendor_SendFormLetter
    VendorNoForm2517 = ftVendor_SendFormLetter
    ftVendor_ActionDate = 651
    ActionDate = ftVendor_ActionDate
    ftVendor_PeerGroupPricing = 652
    MaintainPeerGroupPricing = ftVendor_PeerGroupPricing
    PEER_GROUP_PRICES = ftVendor_PeerGroupPricing
    VendorPeerGroupPricing = ftVendor_PeerGroupPricing
    ftVendor_PeerGroupAssessment = 653
    MaintainPeerGroupAssessment = ftVendor_PeerGroupAssessment
    ''' <summary>
    ''' ComplianceBuys equals 656. ftVendor_ComplianceBuy is 4, ftVendor_ViewComplianceBuys is 710
    ''' and ComplianceBuyPackages is 667.
    ''' </summary>
    ftVendor_ComplianceBuySubManagement = 656
    CaseManagement = ftVendor_ComplianceBuySubManagement
    ComplianceBuys = ftVendor_ComplianceBuySubManagement
    ftVendor_GeographicAreaManagement = 657
    GeographicAreaManagement = ftVendor_GeographicAreaManagement
    ftVendor_UPCMARManagement = 658
    Management = ftVendor_UPCMARManagement
    UPCMARManagement = ftVendor_UPCMARManagement
    ftVendor_FoodInstrumentType = 659
    MaintainFIPaper = ftVendor_FoodInstrumentType
    MaintainFoodInstrumentTypesEditor = ftVendor_FoodInstrumentType
    ftVendor_MaintainEventFollowupGrouping = 660
    MaintainGroupings = ftVendor_MaintainEventFollowupGrouping
    ftVendor_MaintainCloseTriggerForEvents = 661
    CloseOpenTriggerEvents = ftVendor_MaintainCloseTriggerForEvents
    MaintainClosingTriggerEvents = ftVendor_MaintainCloseTriggerForEvents
    ftVendor_ManageAbove50PercentVendors = 662
    Above50Percent = ftVendor_ManageAbove50PercentVendors
    DISOverride = ftVendor_ManageAbove50PercentVendors

    ftVendor_SaveLogosAndImages = 664
    VendorLogo = ftVendor_SaveLogosAndImages
    ftVendor_UseLogosAndImages = 665
    MailMergeWITHIMAGE2543 = ftVendor_UseLogosAndImages
    SpecificFeature665 = ftVendor_UseLogosAndImages
    ftVendor_ComplianceBuyPackageManagement = 667
    CompBuyPackage = ftVendor_ComplianceBuyPackageManagement
    ComplianceBuyPackages = ftVendor_ComplianceBuyPackageManagement
    ftVendor_MonitoringResources = 668
    MonitoringResourceMaintenance = ftVendor_MonitoringResources
    ftVendor_CorrectiveActionPlan = 669
    ftVendor_CorrectiveAction = 670
    Vendor_AddNoticeOfCorrectiveAction = ftVendor_CorrectiveAction
    ftVendor_FoodPriceMultipliers = 671
    MaintainFoodPriceMultiplier = ftVendor_FoodPriceMultipliers
    ftVendor_ReassignTelephoneCalls = 672
    ftVendor_ReassignDocuments = 673
    ftVendor_EducationalBuy = 674
    PrnEducationalBuy = ftVendor_EducationalBuy
    ftVendor_MaintainCommunicationTemplates = 675
    AddManageCommunicationTemplates = ftVendor_MaintainCommunicationTemplates
    ftVendor_ManageOnlineApplicationParameters = 676
    AddManageOnlineApplicationParams = ftVendor_ManageOnlineApplicationParameters
    ftVendor_Demographics = 677
    ''' <summary>
    ''' Demographics is 677, the Vendor value, while DemographicsInformation and
    ''' ParticipantDemographic in the Clinic block are 104.
    ''' </summary>
    Demographics = ftVendor_Demographics
    VD_Main = ftVendor_Demographics
    VendorDemographics = ftVendor_Demographics
    ftVendor_Redemption = 678
    VD_Redemption = ftVendor_Redemption

    ftVendor_Notes = 680
    ''' <summary>
    ''' Notes and the seven other names here equal 680, including WIC_Staff_Vendor and two Tracking_
    ''' aliases.
    ''' </summary>
    Notes = ftVendor_Notes
    Tracking_AddStateNote = ftVendor_Notes
    Tracking_SpewGlobalNote = ftVendor_Notes
    VD_Notes = ftVendor_Notes
    Vendor_AddCaseNoteActivity = ftVendor_Notes
    Vendor_AddTolerabilityNote = ftVendor_Notes
    WIC_Staff_Vendor = ftVendor_Notes
    ftVendor_FoodPricing = 681
    FoodPricing = ftVendor_FoodPricing
    VD_FoodPricing = ftVendor_FoodPricing

    ftVendor_BankExceptions = 683
    BankExceptions = ftVendor_BankExceptions
    ftVendor_ManageMonitoringVisits = 685
    ''' <summary>
    ''' The alias MonitoringVisit is 685, not ftVendor_MonitoringVisit (9).
    ''' ftVendor_MonitoringVisitCompleted is 621 and ftVendor_ScheduleMonitoringVisit is 620, so
    ''' four similarly named values are in use.
    ''' </summary>
    MonitoringVisit = ftVendor_ManageMonitoringVisits
    ftVendor_WaitingList = 686
    ''' <summary>
    ''' Tracking_AddMoveFromWaitingList is 686. ViewWaitingList is 112 and WaitingListProfiles is
    ''' 829.
    ''' </summary>
    Tracking_AddMoveFromWaitingList = ftVendor_WaitingList

    ''' <summary>
    ''' The ftVendorCategory members are separate values from similarly named ftVendor members. For
    ''' example, ftVendor_SnapAction is 630 and ftVendorCategory_SNAPACTION is 689.
    ''' </summary>
    ftVendorCategory_VNDCOMPBUYDONEBY = 688
    ''' <summary>
    ''' From 688 to 702 each category value has exactly one alias, its base's suffix written in
    ''' capitals. That gives fifteen values and fifteen aliases.
    ''' </summary>
    VNDCOMPBUYDONEBY = ftVendorCategory_VNDCOMPBUYDONEBY
    ftVendorCategory_SNAPACTION = 689
    SNAPACTION = ftVendorCategory_SNAPACTION
    ftVendorCategory_VNDSURVEYREJECTRSN = 690
    VNDSURVEYREJECTRSN = ftVendorCategory_VNDSURVEYREJECTRSN
    ftVendorCategory_VNDPHONETYPE = 691
    VNDPHONETYPE = ftVendorCategory_VNDPHONETYPE
    ftVendorCategory_VNDCOMPBUYFOODDISP = 692
    VNDCOMPBUYFOODDISP = ftVendorCategory_VNDCOMPBUYFOODDISP
    ftVendorCategory_VNDREFERTOOTHERORG = 693
    VNDREFERTOOTHERORG = ftVendorCategory_VNDREFERTOOTHERORG
    ftVendorCategory_VNDCORRECTIVEACTION = 694
    VNDCORRECTIVEACTION = ftVendorCategory_VNDCORRECTIVEACTION
    ftVendorCategory_VndClaimReason = 695
    VNDCLAIMREASON = ftVendorCategory_VndClaimReason
    ftVendorCategory_VNDCOMPBUYFISTATUS = 696
    VNDCOMPBUYFISTATUS = ftVendorCategory_VNDCOMPBUYFISTATUS
    ftVendorCategory_VNDCOMPINVESTSTATUS = 697
    VNDCOMPINVESTSTATUS = ftVendorCategory_VNDCOMPINVESTSTATUS
    ftVendorCategory_VndDocumentType = 698
    VNDDOCUMENTTYPE = ftVendorCategory_VndDocumentType
    ftVendorCategory_VNDRTRNRSN = 699
    VNDRTRNRSN = ftVendorCategory_VNDRTRNRSN
    ftVendorCategory_VNDTERMRSN = 700
    VNDTERMRSN = ftVendorCategory_VNDTERMRSN
    ftVendorCategory_VndTitle = 701
    VNDTITLE = ftVendorCategory_VndTitle
    ftVendorCategory_VndVltnRptCriterion = 702
    VNDVLTNRPTCRITERION = ftVendorCategory_VndVltnRptCriterion

    ''' <summary>
    ''' 703 to 706 are used, 707 is unused, and the Vendor run continues at 708.
    ''' </summary>
    ftVendor_ManageViolationClassification = 703
    ReferenceVendor = ftVendor_ManageViolationClassification
    VIOLATION_CLASSIFICATION_MAINTENANCE = ftVendor_ManageViolationClassification
    ftVendor_ManageViolationTypes = 704
    VendorViolationTypes = ftVendor_ManageViolationTypes

    ftVendor_ManageRetailItems = 705
    ManageRetailItems = ftVendor_ManageRetailItems

    ftVendor_ManageCorporateParentZones = 706
    CORPORATEPARENTZONE = ftVendor_ManageCorporateParentZones
    MaintainZone = ftVendor_ManageCorporateParentZones

    ftVendor_HighRiskVendors = 708
    HighRiskVendorCriteria = ftVendor_HighRiskVendors
    HiRiskVendors = ftVendor_HighRiskVendors
    ManualAssignmentManagement = ftVendor_HighRiskVendors
    Vendor_HighRiskCriteriaManagement = ftVendor_HighRiskVendors
    VendorHighRiskAnalysis = ftVendor_HighRiskVendors
    ftVendor_OverrideSanctionPoints = 709
    ''' <summary>
    ''' Sanction-point overrides are 709, while VendorEventsSanctions near the top equals
    ''' ftVendor_SanctionAssessed (14).
    ''' </summary>
    RetnCBCheckEditSanctPoints = ftVendor_OverrideSanctionPoints
    UpdateSanctionPointsAnyTime = ftVendor_OverrideSanctionPoints
    Vendor_ClearViolationSanctionPoints = ftVendor_OverrideSanctionPoints

    ftVendor_ViewComplianceBuys = 710
    ''' <summary>
    ''' This SysAdmin feature lies in the middle of the Vendor run, so only the prefix shows its
    ''' area.
    ''' </summary>
    ftSysAdmin_EBTManagementUtility = 711
    EBTManagementUtil = ftSysAdmin_EBTManagementUtility
    ftVendor_ManageWebAccess = 712
    AddOnlineProfile = ftVendor_ManageWebAccess
    ftVendor_VendorApplication = 713
    ''' <summary>
    ''' vendor and VendorList are 713, whereas Vendors near the top is 4. Because names are
    ''' case-insensitive, a new member called Vendor would clash with vendor.
    ''' </summary>
    vendor = ftVendor_VendorApplication
    VendorList = ftVendor_VendorApplication

    ' Reference Utility
    ftReferenceUtility = 714
    UtilitiesReferenceFiles = ftReferenceUtility
    ftReportGenerator = 715
    WIC_REPORT_CREATION_AND_MAINTENANCE = ftReportGenerator
    ftRefUtil_AdjunctiveEligibility = 716
    MaintAdjunctiveEligibility = ftRefUtil_AdjunctiveEligibility
    ftRefUtil_Agencies = 717
    MaintAgencies = ftRefUtil_Agencies
    ''' <summary>
    ''' EditVendorCorporateParent and the other aliases here are 718. CorporateParentOwners is 736
    ''' and CORPORATEPARENTZONE is 706.
    ''' </summary>
    ftRefUtil_CorporateParents = 718
    CorporateParentManagement = ftRefUtil_CorporateParents
    EditVendorCorporateParent = ftRefUtil_CorporateParents
    MaintCorporateParent = ftRefUtil_CorporateParents
    ParentCorporationMaintenance = ftRefUtil_CorporateParents
    ftRefUtil_Counties = 719
    Counties = ftRefUtil_Counties
    MaintCounty = ftRefUtil_Counties
    ftRefUtil_CountyCitybyZIP = 720
    MaintainCountyAndCityJurisdiction = ftRefUtil_CountyCitybyZIP
    MaintZipCode = ftRefUtil_CountyCitybyZIP
    ftRefUtil_DefaultFoodPackage = 721
    FoodPackages = ftRefUtil_DefaultFoodPackage
    MaintDefaultFoodPackage = ftRefUtil_DefaultFoodPackage
    ftRefUtil_Documents = 722
    DISTRIBUTION_MAINTENANCE_DOCUMENTS = ftRefUtil_Documents
    MaintDocuments = ftRefUtil_Documents
    ftRefUtil_EducationTopics = 723
    ADD_UPDATE_EDUCATION_TOPICS_REFUTIL = ftRefUtil_EducationTopics
    MaintEducationTopics = ftRefUtil_EducationTopics
    ftRefUtil_Facilities = 724
    ADMINSTER_HEALTH_FACILITY = ftRefUtil_Facilities
    MaintHealthFacility = ftRefUtil_Facilities
    ftRefUtil_FixedNighttimeLocations = 725
    MaintFixedLocation = ftRefUtil_FixedNighttimeLocations
    ReferenceUtility_FixedNighttimeLocations_SCREEN = ftRefUtil_FixedNighttimeLocations
    ftRefUtil_FoodDistributionItems = 726
    FoodDistributionItemSetup = ftRefUtil_FoodDistributionItems
    MaintFoodDistributionItem = ftRefUtil_FoodDistributionItems
    ftRefUtil_FoodItems = 727
    FoodItems = ftRefUtil_FoodItems
    MaintFoodItem = ftRefUtil_FoodItems
    ftRefUtil_Grantee = 728
    MaintGrantee = ftRefUtil_Grantee
    ftRefUtil_HighRiskVolumeScore = 729
    HIGH_RISK_VOLUME_SCORE = ftRefUtil_HighRiskVolumeScore
    MaintHighRiskVolumeScores = ftRefUtil_HighRiskVolumeScore
    ftRefUtil_IncomeEligibilityAmounts = 730
    MaintFoodInstrumentIncomeEligibilityAmounts = ftRefUtil_IncomeEligibilityAmounts
    ftRefUtil_Wholesalers = 731
    VendorAdministration = ftRefUtil_Wholesalers
    Wholesalers = ftRefUtil_Wholesalers
    ftRefUtil_MaterialsGiven = 732
    MaintMaterialsGiven = ftRefUtil_MaterialsGiven
    Materials = ftRefUtil_MaterialsGiven
    ftRefUtil_MaximumAllowanceExceptionsTable = 733
    ftRefUtil_MedicalHome = 734
    MaintMedicalHome = ftRefUtil_MedicalHome
    ftRefUtil_OtherWICPrograms = 735
    MaintWicPrograms = ftRefUtil_OtherWICPrograms
    OthrWicPgmsCrud = ftRefUtil_OtherWICPrograms
    ftRefUtil_Owners = 736
    CorporateParentOwners = ftRefUtil_Owners
    RetailerVendor = ftRefUtil_Owners
    ''' <summary>
    ''' VendorAuthorization resolves to ftRefUtil_Owners (736), not to
    ''' ftVendor_NewVendorAuthorization (52).
    ''' </summary>
    VendorAuthorization = ftRefUtil_Owners
    ftRefUtil_RiskFactors = 737
    MaintRiskFactors = ftRefUtil_RiskFactors
    MODIFY_RISK_FACTOR = ftRefUtil_RiskFactors

    ftRefUtil_ReferenceDictionary = 738
    MaintReferenceDictionary = ftRefUtil_ReferenceDictionary
    REFERENCEDICTIONARYMAINTENANCE = ftRefUtil_ReferenceDictionary

    ftRefUtil_StateQuestions = 739
    MaintainQuestionAnswers = ftRefUtil_StateQuestions
    RefUtil = ftRefUtil_StateQuestions
    SATEUseCodeAnswers = ftRefUtil_StateQuestions
    ftRefUtil_UPCs = 740
    FoodItemsList = ftRefUtil_UPCs
    MaintUpcListing = ftRefUtil_UPCs
    ftRefUtil_StateNutritionAssessmentQuestions = 741
    ''' <summary>
    ''' State and local question names differ by one. AgencyInterviewTarget and
    ''' ManageInterviewAgencies are 741, while AgencyInterviewQuestions and
    ''' ManageInterviewAgencyQuestions below are 742.
    ''' </summary>
    AgencyInterviewTarget = ftRefUtil_StateNutritionAssessmentQuestions
    MaintainState_NutritionAsessmentQuestions = ftRefUtil_StateNutritionAssessmentQuestions
    ManageInterviewAgencies = ftRefUtil_StateNutritionAssessmentQuestions
    StateNutritionAssessmentQuestions = ftRefUtil_StateNutritionAssessmentQuestions
    VendorInterviewAgencyQuestions = ftRefUtil_StateNutritionAssessmentQuestions
    WISE_InterviewAgencyQuestionsMaint = ftRefUtil_StateNutritionAssessmentQuestions
    ftSysAdmin_LocalNutritionAssessmentQuestions = 742
    AgencyInterviewQuestions = ftSysAdmin_LocalNutritionAssessmentQuestions
    FDPS_ClinicQuestionsMaint = ftSysAdmin_LocalNutritionAssessmentQuestions
    LocalNutritionAssessmentQuestions = ftSysAdmin_LocalNutritionAssessmentQuestions
    ManageInterviewAgencyQuestions = ftSysAdmin_LocalNutritionAssessmentQuestions
    ParticipantInterviewAgencyQuestion = ftSysAdmin_LocalNutritionAssessmentQuestions
    Questionnaires = ftSysAdmin_LocalNutritionAssessmentQuestions

    ftRefUtil_VendorDocumentTypes = 743
    ''' <summary>
    ''' The CAS feature at 744 sits inside the Reference Utility numbering.
    ''' </summary>
    ftCAS_AccessToCAS = 744
    CentralAdminSiteApplication = ftCAS_AccessToCAS
    ftRefUtil_CheckLayoutConfiguration = 745
    SiteConfig = ftRefUtil_CheckLayoutConfiguration
    ftRefUtil_ConfigDupParticipantCriteria = 746
    MaintParticipant = ftRefUtil_ConfigDupParticipantCriteria
    ftRefUtil_MonitoringAreas = 747
    MaintainMonitoringAreasVendorMonitoring = ftRefUtil_MonitoringAreas
    ' Direct Distribution
    ftDirectDistribution_DirectDistribution = 775
    ftDirectDistribution_SetInventoryLocation = 776
    Inventory_ModifyInventoryLocation = ftDirectDistribution_SetInventoryLocation
    InventorySelectLocation = ftDirectDistribution_SetInventoryLocation
    ftDirectDistribution_ManageInventory = 777
    DirectDistributionInventory = ftDirectDistribution_ManageInventory
    InventoryCVBInventory = ftDirectDistribution_ManageInventory
    ftDirectDistribution_ConfigureDirectDistribution = 778
    ConfigureDirectDistribution = ftDirectDistribution_ConfigureDirectDistribution

    ' Schedule Job Admin
    ftScheduleJobAdmin_RunWICEndofMonthAdministration = 801
    EOMAdministration = ftScheduleJobAdmin_RunWICEndofMonthAdministration
    ftScheduleJobAdmin_RunWICEndofDayAdministration = 802
    EODAdministration = ftScheduleJobAdmin_RunWICEndofDayAdministration
    ftScheduleJobAdmin_RunInterrogatorAdministration = 803
    InterrogatorAdmin = ftScheduleJobAdmin_RunInterrogatorAdministration
    ftScheduleJobAdmin_RunFileManagement = 804
    FileManagement = ftScheduleJobAdmin_RunFileManagement
    ftScheduleJobAdmin_ScheduleJobAdmin = 805
    Scheduled_Job_Admin = ftScheduleJobAdmin_ScheduleJobAdmin

    ' WIC Outreach
    ftWicOutreach_WICOutreachLoanerProgram = 810
    ''' <summary>
    ''' Outreach uses 810 to 813. 810 has no alias, and each of the other three has two.
    ''' </summary>
    ftWicOutreach_WICOutreachWoman = 811
    NonWicWomanListProgram = ftWicOutreach_WICOutreachWoman
    OtherBPI = ftWicOutreach_WICOutreachWoman
    ftWicOutreach_IssueBFItems = 812
    ISSUE_BFITEMS_VALUE = ftWicOutreach_IssueBFItems
    OtherBPIIssuance = ftWicOutreach_IssueBFItems
    ftWicOutreach_BreastpumpIssuanceHistory = 813
    BreastfeedingCounselorBreastpumpHistory = ftWicOutreach_BreastpumpIssuanceHistory
    OtherBPIIssuanceHistory = ftWicOutreach_BreastpumpIssuanceHistory

    ''' <summary>
    ''' This is a distinct value from ftStateOffice_DirectShipManagement (322).
    ''' </summary>
    ftVendor_DirectShipManagement = 814
    DirectShipment = ftVendor_DirectShipManagement

    'VNDMARAPPR	Enable Automatic Price Calculation and Approval Workflow 
    ftVendor_MarApproval = 815
    MarApproval = ftVendor_MarApproval
    'VNDMAENBORDE	Enable Override of Automated Calculation and Approval by Managers
    ftVendor_MarOverride = 816
    MarOverride = ftVendor_MarOverride
    'VNDMACLCM	Enable Calculator Configuration
    ftVendor_MarCalcMethod = 817
    MarCalculationMethod = ftVendor_MarCalcMethod
    'VNDMAENBINIFD	Enable Initial Configuration Features
    ftVendor_MarInitialValues = 818
    MarInitialValues = ftVendor_MarInitialValues

    ''' <summary>
    ''' Of the three MIMETO values, 819 to 821, only 821 has an alias.
    ''' </summary>
    ftMIMETO_MIMETOClinicApp = 819
    ftMIMETO_MIMETODownloadClinic = 820
    ftMIMETO_MIMETOAdmin = 821
    WicMgmtConsole_MIMETOAdministration = ftMIMETO_MIMETOAdmin

    'Clinic
    ftClinic_MidCertificationAssessment = 822
    MidCertificationAssessment = ftClinic_MidCertificationAssessment
    RemoveMidCertificationAssessment = ftClinic_MidCertificationAssessment
    ftClinic_ResetBadPinCount = 823
    EBTSetPin = ftClinic_ResetBadPinCount
    ftDirectDistribution_GenerateReports = 824
    FoodDistributionReports = ftDirectDistribution_GenerateReports
    InventoryInventoryReport = ftDirectDistribution_GenerateReports
    ftDirectDistribution_GenerateAgencyReports = 825
    FoodDistributionReportsFoodCenters = ftDirectDistribution_GenerateAgencyReports

    ''' <summary>
    ''' ftParticipantManagement_DoNotPlot (826) has no alias. ParticipantManagement, declared near
    ''' the top, is 104.
    ''' </summary>
    ftParticipantManagement_DoNotPlot = 826
    ftParticipantManagement_ResolveHighRisk = 827
    FixSystemAssignedHighRiskOverride = ftParticipantManagement_ResolveHighRisk
    ParticipantHighRiskCaptureMaintenance = ftParticipantManagement_ResolveHighRisk
    ftRefUtil_ManageRequiredFields = 828
    MaintainRequiredFields = ftRefUtil_ManageRequiredFields

    ' PHASE II
    ftRefUtil_WaitingListProfiles = 829
    ReferenceMaintainWaitingListProfiles = ftRefUtil_WaitingListProfiles
    WaitingListProfiles = ftRefUtil_WaitingListProfiles

    ' Features the windows use that no id above names; numbered on from 829.
    BelrerelPublicHealthHealthCheckMedicheck = 830
    BelrerelPublicHealthHealthCheckScreening = 831
    BelrerelPublicHealthLeadCaseManagement = 832
    BelrerelPublicHealthLeadCaseMessages = 833
    BelrerelPublicHealthLeadRecords = 834
    BirthcertificateCaseDataEntry = 835
    BRINORAAssessmentOutcome = 836
    BRINORAWelnetiaLeadForm1 = 837
    ConfirmUndocumentedMigrantSeasonalFarmWorker = 838
    ECIParentGuardianConsentToEval = 839
    RxAuthenticationLetter = 840
    RxRequestPriorAuth = 841
    RxRequestSheet = 842
    VitalExpectedBirthCertificateRequested = 843
    VitalExpectedNoBirthCertificate = 844
    MaintainCustomPeerGroups = 845
    MaintainPeerGroupTraining = 846
    MarkCustomPeerGroupAttendance = 847
    MarkPeerGroupTrainingAttendance = 848
    PROCESSING = 849
    RemoteVendor = 850
    VendorESettings = 851
    ''' <summary>
    ''' WicMgmtConsole_SecuritySettings is 852. WicMgmtConsole_Users is 401, WicMgmtConsole_Roles
    ''' 402 and WicMgmtConsole_MIMETOAdministration 821.
    ''' </summary>
    WicMgmtConsole_SecuritySettings = 852
    ViewVendorOccurrence2460 = 853
    ''' <summary>
    ''' This member is 854. Vendor_AddImageScanDocumentEventSecured_Feature is ftVendor_Document
    ''' (618).
    ''' </summary>
    Vendor_AddImageAssignInvoiceEventSecured_Feature = 854
    ''' <summary>
    ''' These Tracking_ members hold their own values, 855 to 865. Earlier Tracking_ names are
    ''' aliases of Vendor values such as 12, 23, 623, 650, 680 and 686.
    ''' </summary>
    Tracking_AddClinicReferral = 855
    Tracking_AddVoucher = 856
    Tracking_ChangeParticipantContactInfo = 857
    Tracking_CloseOutEnrollment = 858
    Tracking_CorrectEnrollment = 859
    Tracking_EnrollAtVendor = 860
    Tracking_ReactivateBreastfeedingEACV = 861
    Tracking_ReassignEACV = 862
    Tracking_ReEnrollInWICEnrollment = 863
    Tracking_StopServices = 864
    Tracking_TransferEnrollment = 865
    ''' <summary>
    ''' Vendor_Add members from here to 884 are standalone values. The earlier Vendor_Add names are
    ''' aliases: Vendor_AddViolation is 13 and Vendor_AddInventoryEvent is 627.
    ''' </summary>
    Vendor_AddAssignmentOfRights = 866
    Vendor_AddFollowupActivity = 867
    Vendor_AddFuECActivity = 868
    Vendor_AddFuECEvent = 869
    Vendor_AddHealthReferral = 870
    Vendor_AddInformationEvent = 871
    Vendor_AddNonCompliance = 872
    Vendor_AddObservation = 873
    Vendor_AddOtherVendorEvent = 874
    Vendor_AddPICS = 875
    Vendor_AddRemittanceAdvice = 876
    Vendor_AddRFCSubmission = 877
    Vendor_AddSendCertifyActivity = 878
    Vendor_AddSetAsideIssued = 879
    Vendor_AddSetAsideNotConfirmed = 880
    Vendor_AddSetAsideNotIssued = 881
    Vendor_AddSpecialConditions = 882
    Vendor_AddSupplierChange = 883
    Vendor_AddUpdateEBTInfo = 884
    Vendor_CreatePLABundle = 885
    Vendor_EditActivity = 886
    Vendor_ReassignActivity = 887
    Vendor_ReassignFuEc = 888
    ''' <summary>
    ''' The WIC_ members 889 to 892 are standalone values, while WIC_Staff_Vendor earlier is an
    ''' alias of 680.
    ''' </summary>
    WIC_AddCardAcknowledgement = 889
    WIC_BypassNextAppointment = 890
    WIC_ChangeParticipantCaseLoad = 891
    ''' <summary>
    ''' WIC_RescindAssignment, at 892, is the highest value declared.
    ''' </summary>
    WIC_RescindAssignment = 892
End Enum
End Namespace
