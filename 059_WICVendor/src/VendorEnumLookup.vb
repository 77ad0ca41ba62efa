''' <summary>
''' Numbering starts at 1, so a default-initialized value of 0 matches no member.
''' </summary>
Public Enum StoreTypeEnum
    ''' <summary>
    ''' Each member has a distinct value from 1 to 15 with no aliases, so each number in that range
    ''' maps to exactly one name. Casting an unlisted integer such as 0 or 16 still gives a
    ''' StoreTypeEnum value, but one with no name.
    ''' </summary>
    ChainWithoutPharmacy = 1
    ChainWithPharmacy = 2
    Independent = 3
    Franchise = 4
    IndependentPharmacy = 5
    PharmacyChain = 6
    Commissary = 7
    CoOp = 8
    WICOnly = 9
    Other = 10
    Manufacturer = 11
    Convert = 12
    DirectDistributionCenter = 13
    HomeFoodDeliveryContractor = 14
    SuperMarket = 15
End Enum
''' <summary>
''' All is 0, the default value, so an unassigned wholesaler type reads as All.
''' </summary>
Public Enum WholesalerTypeEnum
    All = 0
    GroceryWholesaler = 1
    PharmacyWholesaler = 2
    FormulaWholesaler = 3
    MilkWholesaler = 4
    ''' <summary>
    ''' None, Undefined and Wholesaler all equal All, which is 0. For the value 0, ToString and
    ''' Enum.GetName may return any of these four names, so compare values rather than names.
    ''' </summary>
    None = All
    Grocery = GroceryWholesaler
    Pharmacy = PharmacyWholesaler
    Formula = FormulaWholesaler
    Milk = MilkWholesaler
    ''' <summary>
    ''' These share values with the grocery and formula members above. A primary grocery or licensed
    ''' formula wholesaler cannot be told apart from any other grocery or formula wholesaler by
    ''' value.
    ''' </summary>
    PrimaryGroceryWholesaler = GroceryWholesaler
    LicensedFormulaWholesaler = FormulaWholesaler
    Undefined = All
    Wholesaler = All
End Enum
''' <summary>
''' ViolationType is 0, so an unassigned category reads as ViolationType rather than MonitorArea.
''' </summary>
Public Enum ViolationCategoryEnumType
    ViolationType = 0
    MonitorArea = 1
End Enum
''' <summary>
''' Values are explicit and have gaps, so existing numbers stay fixed when members are added.
''' </summary>
Public Enum FollowupActivitiesTypeEnum
    ''' <summary>
    ''' Each positive number here belongs to one primary member. The later aliases reuse these
    ''' numbers and never add new ones.
    ''' </summary>
    LogApplication = 2
    ComplianceBuy = 4
    ComplianceBuyReturned = 5
    ApplicationWizard = 6
    Termination = 8
    MonitoringVisit = 9
    LetterSent = 12
    ViolationFound = 13
    SanctionAssessed = 14
    VendorDenial = 15
    StampIssuance = 16
    SignaturePageReturned = 17
    AdminReviewDecision = 20
    Hearing = 23
    AdminReview = 24
    Disqualification = 25
    FinesCollected = 26
    FirstDenialLetterReturned = 27
    RescheduledHearingDate = 28
    ComplaintsResolved = 29
    SecondDenialLetterReturned = 30
    StampReturned = 37
    Probation = 38
    SpecialTrainingAttended = 39
    AnnualTrainingAttended = 41
    NewVendorTrainingAttended = 43
    InteractiveTrainingAttended = 45
    ComplianceBuyChecks = 47
    ReinstateVendorandVendorStamp = 48
    TelephoneCall = 51
    InventoryAudit = 53
    InventoryAuditComplete = 54
    MonitoringVisitCompleted = 56
    Document = 57
    SnapAction = 59
    FederalSanction = 61
    CivilMoneyPenalty = 62
    Fine = 63
    Rescission = 64
    Collection = 65
    CertificationStep = 66
    CostContainment = 67
    ComplianceInvestigationCompleted = 69
    CorrectiveActionPlan = 70
    CorrectiveAction = 71
    EducationalBuy = 72
    WaitingList = 73
    ContractIssued = 74
    AbuseNoted = 75
    ' Activity type names Occurence and the delete code test for, though no activity type of that
    ' kind is in the type list above. The negative values match no stored type, so those arms
    ' stay idle; they are kept apart from the real values so that GetValues lists no type twice.
    Complaint = -1
    Appointment = -2
    Letter = -3
    Visit = -4
    Letter_Receipt = -5
    Letter_Deficient_Response = -6
    IMPLT_CORRbyVendor = -7
    IMPLT_CORR_PRIVATEbyVendor = -8
    IMPLT_ResponseReceivedfromVendor = -9
    IMPLT_ResponseBySystem = -10
    IMPLT_Transfer = -11
    IMPLT_OutgoingCorrespondence = -12
    IMPLT_JeopardyDeterminationbyVendor = -13
    IMPLT_ContractTerminationbyVendor = -14
    IMPLT_NonVisitActivity = -15
    ''' <summary>
    ''' GeneralFollowup, Blank and ScheduledTraining are all 12, the same value as LetterSent. In a
    ''' Select Case, an arm for any of them also catches the other three, and the first matching arm
    ''' wins.
    ''' </summary>
    GeneralFollowup = LetterSent
    Blank = LetterSent
    ScheduledTraining = LetterSent
    ''' <summary>
    ''' DropVendor is 8 and CompleteforEnrollment is 74. They match Termination and ContractIssued
    ''' exactly, not a separate activity.
    ''' </summary>
    DropVendor = Termination
    BeginApplication = LogApplication
    CompleteforProvisionalEnrollment = ApplicationWizard
    CompleteforEnrollment = ContractIssued
    Violation = ViolationFound
    ''' <summary>
    ''' These two continue the negative run after -15. Like the other negative members, they match
    ''' no positive activity type and do not clash with one another.
    ''' </summary>
    Warning = -16
    ViolationforFirstOccurrence = -17
End Enum
''' <summary>
''' With no explicit values, members take 0 to 3 in declaration order, so reordering changes their
''' numbers.
''' </summary>
Public Enum VendorInfoChangedEnum
    VICVendorStatus
    VICStampNumber
    VICDemographics
    VICEvents
    Documentation = VICEvents
    VendorOccDoc = VICEvents
    VendorStatusChanged = VICVendorStatus
    DropVendor = VICVendorStatus
    VendorStampChanged = VICStampNumber
    EventsChanged = VICEvents
    ''' <summary>
    ''' AddOccurence is set to 4 explicitly, directly after VICEvents at 3. Reordering the implicit
    ''' members above could make one of them collide with it.
    ''' </summary>
    AddOccurence = 4
    EditOccurence = 5
    ''' <summary>
    ''' RefreshChangesToDB is 6, and every alias below it is also 6. Nothing in the enum is 5 except
    ''' EditOccurence.
    ''' </summary>
    RefreshChangesToDB = 6
    Events = RefreshChangesToDB
    EventLog = RefreshChangesToDB
    VendorEventChanged = RefreshChangesToDB
    EventDeleted = RefreshChangesToDB
    DelEventsActivities = RefreshChangesToDB
    ''' <summary>
    ''' None and Unknown are 6, not 0. An unassigned VendorInfoChangedEnum reads as VICVendorStatus,
    ''' the same value as VendorStatusChanged and DropVendor, rather than as None.
    ''' </summary>
    None = RefreshChangesToDB
    Unknown = RefreshChangesToDB
End Enum
''' <summary>
''' osNone is 0, the default for an unassigned value.
''' </summary>
Public Enum OwnershipStructureTypeEnum
    osNone = 0
    osCorporation = 1
    osSoleOwnership = 2
    osPartnership = 3
    osCommissary = 4
    osOther = 5
    ''' <summary>
    ''' These short names are aliases of the os-prefixed members. Sole and SoleOwnership are both 2,
    ''' so either name stores the same value.
    ''' </summary>
    Corporation = osCorporation
    SoleOwnership = osSoleOwnership
    Sole = osSoleOwnership
    Partnership = osPartnership
    Commissary = osCommissary
    Other = osOther
End Enum
Public Enum TrainingTypeEnum
    ''' <summary>
    ''' Numbering starts at 1, so a default value of 0 matches no training type.
    ''' </summary>
    ttAnnualTraining = 1
    ttNewVendorTraining = 2
    ttInteractiveTraining = 3
    ttSpecialTraining = 4
    ''' <summary>
    ''' The four aliases map one to one onto the four tt members. For example, GroupTraining is 2,
    ''' the same as ttNewVendorTraining.
    ''' </summary>
    Training = ttAnnualTraining
    GroupTraining = ttNewVendorTraining
    TrainingEngagement = ttInteractiveTraining
    TrainingSession = ttSpecialTraining
End Enum
''' <summary>
''' Numbering is implicit from 0, so Above50Percent is 7. Adding a member anywhere but the end
''' renumbers the ones after it.
''' </summary>
Public Enum PeerGroupEvaluationCategories
    SalesVolume
    WICSales
    CashRegisterCount
    SquareFootage
    GeographicArea
    ''' <summary>
    ''' StoreType here is the category ordinal 5 within this enum. It is not a value of
    ''' StoreTypeEnum.
    ''' </summary>
    StoreType
    Scanners
    Above50Percent
End Enum
Public Enum VendorLetterTypeEnum
    ''' <summary>
    ''' Letters are grouped by number range: applications 0 to 9, state actions 20 to 26,
    ''' terminations and disqualifications 40 to 47, onsite 60 to 61, and survey 80. Stamp letters
    ''' are 100 to 102, training and mail-merge letters 120 to 128, and labels 130.
    ''' </summary>
    vltLetterSentOutsideSystem = 0
    vltVendorApplication = 1
    vltDistrictApplication = 2
    vltPharmacyApplication = 3
    vltPharmacyChainApplication = 4
    vltWaitingLetter = 5
    vltInterimApplication = 6
    vltApplicationApproval = 7
    vltApplicationDenial = 8
    vltContrctExpire = 9
    vltStateApprove = 20
    vltStateDeny = 21
    vltComplianceBuy = 22
    vltComplianceBuyMeeting = 23
    vltStateApproval = 25
    vltStateDenial = 26
    vltContrctTerminateStoreClose = 40
    vltContrctTerminateOwnerChange = 41
    vltContrctTerminateWithdrawal = 42
    vltFoodStampNotification = 43
    vltLetterNotExists = 44
    vltDisqualificationNotification = 45
    vltPendingDisqualification = 46
    vltTerminateContract = 47
    vltOnsite = 60
    vltOnsiteWarning = 61
    vltCPLSurvey = 80
    ''Stamp Replacement letter -START
    vltVendorNewStamp = 100
    vltVendorReplaceStamp = 101
    vltStampReplacementFee = 102
    ''Stamp Replacement letter -END

    vltAnnualTraining = 120
    vltStdMakeupTraining = 121
    vltSpecialTraining = 122
    vltOrientationTraining = 123
    'CHG0032378 - adding new vendor training
    vltNewVendorTraining = 124
    vltNewVendorMakeupTraining = 125
    'CHG0032378 - end of adding new vendor training

    vltPrintLabelsOnly = 130
    ''' <summary>
    ''' Declared after 130 but valued 126. Each letter is identified by its number, not its
    ''' declaration order.
    ''' </summary>
    vltInteractiveTraining = 126
    vltVendorPriceSurvey = 127
    vltCustomMailMergeTemplate = 128

    ''' <summary>
    ''' This is 130 again, so vltMailingLabels, PrintLabelsOnly and
    ''' OtherLetterMayOrMayNotRequireRowSelection all select one letter value.
    ''' </summary>
    vltMailingLabels = 130
    LetterSentOutsideSystem = vltLetterSentOutsideSystem
    VendorApplication = vltVendorApplication
    DistrictApplication = vltDistrictApplication
    PharmacyApplication = vltPharmacyApplication
    PharmacyChainApplication = vltPharmacyChainApplication
    WaitingLetter = vltWaitingLetter
    ApplicationInterim = vltInterimApplication
    VendorAppApproval = vltApplicationApproval
    ApplicationDenial = vltApplicationDenial
    ''' <summary>
    ''' ApplicationDenial, VendorDenial, SecondDenial and VendorLetterFirstDenialLetterReturned are
    ''' all 8. A first and a second denial cannot be told apart by this value.
    ''' </summary>
    VendorDenial = vltApplicationDenial
    SecondDenial = vltApplicationDenial
    VendorLetterFirstDenialLetterReturned = vltApplicationDenial
    ContrctExpire = vltContrctExpire
    TermLetterExpired = vltContrctExpire
    stateApproveDenial = vltStateApprove
    ApprovalOfStateLevelApplicationForFoodStamps = vltStateApprove
    StateDeny = vltStateDeny
    DenialOfStateApplicationForStampRedemptionIndividual = vltStateDeny
    StateApproval = vltStateApproval
    ReauthorizationOfStateLevelApplicationForFoodStamps = vltStateApproval
    TermsDisqualificationsResulting = vltStateDenial
    ComplianceBuy = vltComplianceBuy
    ComplianceBuyMeeting = vltComplianceBuyMeeting
    ContractTermination_StoreClose = vltContrctTerminateStoreClose
    TermLetterClosed = vltContrctTerminateStoreClose
    ContractTermination_OwnerChange = vltContrctTerminateOwnerChange
    ContractTermination_Withdrawal = vltContrctTerminateWithdrawal
    FoodStampNotification = vltFoodStampNotification
    NotifyingTheVendorAdministraorOfTheImpending = vltFoodStampNotification
    ''' <summary>
    ''' ScheduledSystemHold and ReturningChecks both equal vltLetterNotExists, which is 44.
    ''' </summary>
    ScheduledSystemHold = vltLetterNotExists
    ReturningChecks = vltLetterNotExists
    DisqualificationNotification = vltDisqualificationNotification
    VendorDisqualificationForm = vltDisqualificationNotification
    FinalTermDisqualification = vltDisqualificationNotification
    ImpendingTermDisqualificationProposedAdverseAction = vltPendingDisqualification
    TermLetterFraud = vltTerminateContract
    ''' <summary>
    ''' Other is 47, the same as vltTerminateContract and TermLetterFraud, so choosing Other selects
    ''' that letter value.
    ''' </summary>
    Other = vltTerminateContract
    MinorViolatorMayBeEligibleToApple = vltTerminateContract
    Monitoring_Onsite = vltOnsite
    Compliance = vltOnsite
    Monitoring_OnsiteWarning = vltOnsiteWarning
    NonCompliance = vltOnsiteWarning
    Monitoring_CplSurvey = vltCPLSurvey
    Monitoring_VendorNewStamp = vltVendorNewStamp
    StampIssuance = vltVendorNewStamp
    Monitoring_VendorReplaceStamp = vltVendorReplaceStamp
    ReplaceStamp = vltVendorReplaceStamp
    Monitoring_StampReplacementFee = vltStampReplacementFee
    Training_Annual = vltAnnualTraining
    TrainingInvitation = vltAnnualTraining
    Training_Special = vltSpecialTraining
    Training_ORIENTATION = vltOrientationTraining
    Training_NewVendor = vltNewVendorTraining
    GroupTrainingInvitationtoVendor = vltNewVendorTraining
    Training_NewVendorMakeup = vltNewVendorMakeupTraining
    Training_VendorInteractive = vltInteractiveTraining
    TrainingEngagementInvitation = vltInteractiveTraining
    Training_VendorPriceSurvey = vltVendorPriceSurvey
    PrintLabelsOnly = vltPrintLabelsOnly
    OtherLetterMayOrMayNotRequireRowSelection = vltMailingLabels
    CustomLetter = vltCustomMailMergeTemplate
    CustomMailMerge = vltCustomMailMergeTemplate
    ''' <summary>
    ''' These aliases point at training values: AppointmentLetterToCenter is 120 and
    ''' AnnualTrainingInvitation is 124. Going by value, 124 is the same letter as
    ''' Training_NewVendor, and AppointmentLetterToVendor is 126.
    ''' </summary>
    AppointmentLetterToCenter = vltAnnualTraining
    AnnualTrainingInvitation = vltNewVendorTraining
    AppointmentLetterToVendor = vltInteractiveTraining
    SpecialTrainingInvitation = vltSpecialTraining
    ''' <summary>
    ''' These names reuse the application numbers 1 to 5. For example, VA1Booklet is 3, the same as
    ''' vltPharmacyApplication.
    ''' </summary>
    BlankDocLetter = vltVendorApplication
    VA1AHSanctionLetter = vltDistrictApplication
    VA1Booklet = vltPharmacyApplication
    AnyVendorAppBooklet = vltPharmacyChainApplication
    WaitingListAcknowledgementLetter = vltWaitingLetter
    ''' <summary>
    ''' VendorTrainingPlanLetter is 122, the same value as SpecialTrainingInvitation,
    ''' Training_Special and vltSpecialTraining.
    ''' </summary>
    VendorTrainingPlanLetter = vltSpecialTraining
End Enum
