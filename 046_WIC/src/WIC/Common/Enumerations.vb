' Shared enumerations for the WIC.Common namespace, holding only constant values and no methods or
' state. Most enums declare a few base members with fixed or implicit Integer values, followed by
' many alias names assigned to those members. An alias adds no new number, so comparisons, Select
' Case branches and stored integers see only the base value. Where values are implicit, the order
' of declaration fixes each number. Enum.ToString or Enum.GetName on a shared value returns one of
' its names, and which one is not defined, so code should keep and compare the number rather than
' the text.
Namespace WIC.Common

''' <summary>
''' represent various clinic statuses. In addition it also shows whether status is a result
''' or a remote request failure.
''' </summary>
''' <datecreated>23 Jun 2007</datecreated>
''' <dateupdated>23 Jun 2007</dateupdated>
Public Enum ClinicStatusWithLocks
    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 is not a member.
    ''' </summary>
    Online = 1
    ''' <summary>
    ''' The eight base members take the values 1 through 8 in declaration order, and every name
    ''' after them is an alias of one of these.
    ''' </summary>
    OfflineLocal = 2
    OfflineRemote = 3
    CheckedOutLocal = 4
    CheckedOutRemote = 5
    NotStateButMIMETONotAvailable = 6
    NotLocalButStateServerNotAvailable = 7
    NeitherServerAvailable = 8
    ' The names the clinic-selection code of the programs uses (030, 011, 062).
    OnlineLocalServer = Online
    CheckedIn = Online
    OffLine = OfflineLocal
    OfflineCheckedInLocalServer = OfflineLocal
    Active_All_Online = OfflineLocal
    OnLineBecauseOfLocal = OfflineRemote
    OnlineOnAnotherLocalServer = OfflineRemote
    OnlineInUse = OfflineRemote
    Active_down = OfflineRemote
    OffLineBecauseOfLocal = CheckedOutLocal
    OfflineServer = CheckedOutLocal
    OffLineInUse = CheckedOutLocal
    CheckedOut = CheckedOutRemote
    CheckedInLocalServer = CheckedOutRemote
    Restore = CheckedOutRemote
    OffLineWhenLocalIsNotAvailable = NotStateButMIMETONotAvailable
    OfflineMissingLocalServer = NotStateButMIMETONotAvailable
    NoLocalServer = NotStateButMIMETONotAvailable
    OnLineWhenStateIsNotAvailable = NotLocalButStateServerNotAvailable
    OnlineMissingStateServer = NotLocalButStateServerNotAvailable
    NoStateServer = NotLocalButStateServerNotAvailable
    NotAvailable = NeitherServerAvailable
    NeitherAvailable = NeitherServerAvailable
    NoServerAvailable = NeitherServerAvailable
End Enum

<Serializable()> _
Public Enum ClinicStatusTypeEnum
    ''' <summary>
    ''' Offline is the first member and so takes the default value 0.
    ''' </summary>
    Offline
    ''' <summary>
    ''' All three values are implicit, with Offline 0, Online 1 and CheckoutInProgress 2, so
    ''' inserting a member shifts the numbers of those after it.
    ''' </summary>
    Online
    CheckoutInProgress
End Enum

<Serializable()> _
Public Enum EventTypeEnum
    ''' <summary>
    ''' DataSyncCheckIn is 0 and DataSyncCheckOut is 1, so an unassigned value reads as a check-in.
    ''' </summary>
    DataSyncCheckIn
    DataSyncCheckOut
End Enum

<Serializable()> _
Public Enum CallingModuleTypeEnum
    ''' <summary>
    ''' The five cmt members are 0 through 4, and every other name aliases one of them. For example,
    ''' Education and Calendar both equal cmtClinic (0) and Troubleshooting equals cmtAA (4), so the
    ''' value identifies only which of the five groups a caller belongs to.
    ''' </summary>
    cmtClinic
    cmtFinancial
    cmtCAS
    cmtSO
    cmtAA
    CaseManagement = cmtClinic
    WICCashierModule = cmtFinancial
    InstrumentManagement = cmtCAS
    ReportManagement = cmtSO
    ServerAdmin = cmtAA
    ScheduleMaintenance = cmtClinic
    CertificationGuidedScript = cmtClinic
    CapPlan = cmtClinic
    CalendarAdministration = cmtClinic
    Education = cmtClinic
    ClearResourceSchedules = cmtClinic
    MasterCalendar = cmtClinic
    Calendar = cmtClinic
    CalendarForm = cmtClinic
    CalendarResources = cmtClinic
    ResourceSchedule = cmtClinic
    Clinic = cmtClinic
    Schedules = cmtClinic
    ScheduleJobAdmin = cmtAA
    ScheduleJobAdminApp = cmtAA
    Troubleshooting = cmtAA
    AdminReportsViewLog = cmtAA
    FoodInstrumentIssuance = cmtCAS
    BenefitsBatch = cmtCAS
    Admin = cmtAA
End Enum

<Serializable()> _
Public Enum MonthFrequencyEnum
    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 is not a member.
    ''' </summary>
    TwoMonths = 1
    FourMonths = 2
    AllMonths = 3
    ' Quarterly shows four months of the year (3, 6, 9, 12), semi-annual two (3, 9).
    Quarterly = FourMonths
    tQuarterly = FourMonths
    SemiAnnual = TwoMonths
    tBiYearly = TwoMonths
    TwoMonth = TwoMonths
    SemiAnnually = TwoMonths
    ''' <summary>
    ''' SixMonth equals FourMonths (2), the same value as Quarterly. Year and Yearly equal AllMonths
    ''' (3), the same as Monthly.
    ''' </summary>
    SixMonth = FourMonths
    Monthly = AllMonths
    PCMonth = AllMonths
    PreviousMonth = AllMonths
    Varied = AllMonths
    Year = AllMonths
    Yearly = AllMonths
End Enum

Public Enum InvokedFromTypeEnum
    ''' <summary>
    ''' Only two values exist, UserInterface 0 and EndOfMonthProcess 1, and an unassigned field
    ''' reads as UserInterface. As an example, Report is 0 while Reports is 1, and Scheduler, Batch
    ''' and Online are all 1.
    ''' </summary>
    UserInterface
    EndOfMonthProcess
    MonthEnd = EndOfMonthProcess
    MONTH_END = EndOfMonthProcess
    MainMenu = EndOfMonthProcess
    Menu = EndOfMonthProcess
    MonthEndRun = EndOfMonthProcess
    MonthReports = EndOfMonthProcess
    Online = EndOfMonthProcess
    RPTDAG = EndOfMonthProcess
    RtoMnthEnd = EndOfMonthProcess
    Reports = EndOfMonthProcess
    Scheduler = EndOfMonthProcess
    Batch = EndOfMonthProcess
    HighRiskBatch = EndOfMonthProcess
    Cycle = EndOfMonthProcess
    MonthEndReports = EndOfMonthProcess
    VISIT = EndOfMonthProcess
    DataManagementView = EndOfMonthProcess
    Vendor = EndOfMonthProcess
    Agency = UserInterface
    FromMenu = UserInterface
    Report = UserInterface
    StateOffice = UserInterface
    WIC = UserInterface
    WindowsClient = UserInterface
End Enum

Public Enum SQLDBTypeEnum
    ''' <summary>
    ''' The base types ftString through ftCurrency take 0 through 6 in order, and the aliases map
    ''' SQL type names onto them. For example, Money gives 6 and both Float and Numeric give 5
    ''' (ftDouble). The zero value is ftString.
    ''' </summary>
    ftString
    ftDate
    ftLong
    ftInteger
    ftSingle
    ftDouble
    ftCurrency
    StringType = ftString
    smallString = ftString
    smallDateTime = ftDate
    VarChar = ftString
    DateTime = ftDate
    [Date] = ftDate
    Money = ftCurrency
    Float = ftDouble
    [Integer] = ftInteger
    Int = ftInteger
    vbint = ftInteger
    Numeric = ftDouble
End Enum

Public Enum StateOfficeReportEnum
    ''' <summary>
    ''' Every base value here is explicit, from 0 through 6. Default equals All (3), but an
    ''' unassigned field holds 0 and so reads as Agency.
    ''' </summary>
    Agency = 0
    SelectAgency = Agency
    ByAgency = Agency
    AgencyServiceSite = Agency
    GetCaseLoadByAgencyReport = Agency
    IncludeAllAgencies = Agency
    LocalAgency = Agency
    LocalOffice = Agency
    STOFSELECTEDAGENCY = Agency
    StateWithinAgency = Agency
    AgencyReport = Agency
    SELECTEDAGENCY = Agency
    State = 1
    ByState = State
    GetCaseLoadAcrossNetwork = State
    STATE_OFFICE = State
    STATE_OFFICE_ONLY = State
    STOFALLSTATES = State
    StateOffice = State
    StateServiceSite = State
    SummaryOnly = State
    StateReport = State
    Clinic = 2
    SelectClinic = Clinic
    ByAgencySite = Clinic
    ReportOption2 = Clinic
    ServiceSite = Clinic
    Site = Clinic
    ClinicReport = Clinic
    SELECTEDCLINIC = Clinic
    WICNewParticipants = Clinic
    All = 3
    AllAgencies = All
    Both = All
    AgencyByState = All
    Country = All
    GetCaseLoadByAgencyReportWithStateTotal = All
    IncludeAllAgenciesAndSummary = All
    ReportByAll = All
    SelectAllOptions = All
    STOFALLAGENCIES = All
    AllOfficeReport = All
    ManagingAgency = All
    SupplierReport = All
    Grantee = 4
    FoodCenter = 5
    ''' <summary>
    ''' AllAgenciesAllSites (6) has no alias and is a different value from All (3). Grantee (4) and
    ''' FoodCenter (5) are reached only through their own aliases.
    ''' </summary>
    AllAgenciesAllSites = 6
    [Default] = All
    Statewide = State
    WicFoodCenter = FoodCenter
    AC = All
    AG = Agency
    GT = Grantee
    LA = Agency
    ST = State
    AgencyLevel = Agency
    StateLevel = State
    AgencyOffice = Agency
    AllOffice = All
    AllStaff = All
    ByClinic = Clinic
    ByGrantee = Grantee
    GranteeReport = Grantee
    OverallSummary = All
    Participant = Clinic
    PrenatalWomenPeerCounselorReferralReport = Clinic
    ReportingVendor = Clinic
    TotalAllAgencies = All
    TotalByAgency = Agency
    byAll = All
    AllReport = All
    SERVICE_SITE = Clinic
    ALL_AGENCIES = All
    Row = Clinic
End Enum

''' <summary>
''' Lost is 0, so an unassigned value reads as Lost.
''' </summary>
Public Enum ReprintReasonEnum
    Lost = 0
    Stolen = 1
    ''' <summary>
    ''' None and Lost share the value 0, so a test for None also matches Lost.
    ''' </summary>
    None = Lost
End Enum

<Serializable()> _
Public Enum ParticipationSelectionCriteriaEnum
    ''' <summary>
    ''' The values run from None 0 to Participating 4. EnrolledTo and ParticipatingTo equal the
    ''' ForLastMonth members (1 and 2), not Enrolled (3) or Participating (4).
    ''' </summary>
    None
    EnrolledForLastMonth
    ParticipatingForLastMonth
    Enrolled
    Participating
    NotDefined = None
    EnrolledTo = EnrolledForLastMonth
    ParticipatingTo = ParticipatingForLastMonth
End Enum

<Serializable()> _
Public Enum EmailRecipientTypeEnum
    ''' <summary>
    ''' SendTo is 0, CarbonCopy 1 and BlindCarbonCopy 2, so an unassigned recipient type reads as
    ''' SendTo.
    ''' </summary>
    SendTo
    CarbonCopy
    BlindCarbonCopy
End Enum

<Serializable()> _
Public Enum EMailPriorityTypeEnum
    ''' <summary>
    ''' Low is 0, so an unassigned priority reads as Low rather than Normal.
    ''' </summary>
    Low
    Normal
    High
End Enum

Public Enum ModeEnum
    ''' <summary>
    ''' Void is 0, LostStolen 1 and CustodyChange 2. Insert and None equal Void, Delete and Reprint
    ''' equal LostStolen, and Modify and PriorityChange equal CustodyChange, so for example Delete =
    ''' Reprint evaluates to True.
    ''' </summary>
    [Void]
    LostStolen
    CustodyChange
    Reprint = LostStolen
    PriorityChange = CustodyChange
    Insert = [Void]
    Delete = LostStolen
    Modify = CustodyChange
    None = [Void]
End Enum

''' <summary>
''' brprReplaced has no explicit value and follows the previous member, so it is 4.
''' </summary>
Public Enum BenefitsRePrintReasonEnum
    brprOriginalIssuance = 0
    brprVoided = 1
    brprLostStolen = 2
    brprCustodyChange = 3
    brprReplaced
    ''' <summary>
    ''' The aliases map onto 0 through 4. LostStolenDamaged, Lost_Stolen_MarkedLostStolen and
    ''' SuspectedStoleLostPaid all give 2, and None gives brprOriginalIssuance (0), which is also
    ''' the default.
    ''' </summary>
    LostStolenDamaged = brprLostStolen
    Void_Reprint_PleaseVoidAndReprint = brprVoided
    Lost_Stolen_MarkedLostStolen = brprLostStolen
    Rewrite_CustodianChange_CorrectError = brprCustodyChange
    Replace = brprReplaced
    None = brprOriginalIssuance
    SuspectedStoleLostPaid = brprLostStolen
End Enum

''' <summary>
''' Values are implicit, with None as 0. Inserting or reordering a member changes the number of
''' every member after it.
''' </summary>
Public Enum CrystalReportTypeEnum
    None
    ''' <summary>
    ''' Counting from None as 0, Clinic_GroupClassRoster is 1, SO_StaffActivity is 19 and
    ''' InfantBreastfeeding, the last implicit member, is 47.
    ''' </summary>
    Clinic_GroupClassRoster
    Clinic_SpecialFormula
    Clinic_SpecialFormulaExpirationDate
    Clinic_MedicalPrescriptionNonFormula
    Clinic_MedicalPrescriptionNonFormulaExpirationDate

    CAS_SpecialFormula
    CAS_SpecialFormulaExpirationDate
    CAS_MedicalPrescriptionNonFormula
    CAS_MedicalPrescriptionNonFormulaExpirationDate

    SO_SpecialFormula
    SO_SpecialFormulaExpirationDate
    SO_MedicalPrescriptionNonFormula
    SO_MedicalPrescriptionNonFormulaExpirationDate

    Clinic_MidCertificationAssessment
    CAS_MidCertificationAssessment
    SO_MidCertificationAssessment

    Clinic_StaffActivity
    CAS_StaffActivity
    SO_StaffActivity

    Clinic_FoodInstrumentFiscalRedemption
    CAS_FoodInstrumentFiscalRedemption
    SO_FoodInstrumentFiscalRedemption
    FIN_FoodInstrumentFiscalRedemption

    Clinic_ReportedParticipationList
    CAS_ReportedParticipationList
    SO_ReportedParticipationList

    DD_FoodCenterFoodDistributionReport
    DD_AgencyFoodDistributionReport
    DD_StateFoodDistributionReport

    Clinic_ParticipationVsMonthlyEnrollment
    CAS_ParticipationVsMonthlyEnrollment
    SO_ParticipationVsMonthlyEnrollment

    Clinic_WicParticipationPerFNS798
    CAS_WicParticipationPerFNS798
    SO_WicParticipationPerFNS798
    SO_StatewideEducationReport
    SO_NutritionalRiskFactorsAtCertificationByCategory

    SO_InitialContactReport
    CAS_InitialContactReport
    Clinic_InitialContactReport

    CAS_BreastfeedingInitiationReport
    Clinic_BreastfeedingInitiationReport
    SO_BreastfeedingInitiationReport
    Clinic_NoShowAppointment
    InfantByPreventionMidCert
    InfantByPreventionSummary
    InfantBreastfeeding

''' <summary>
''' Every name from here down is set equal to an earlier member, so it takes that member's number
''' and adds no new value. For example, StateOffice is 19 (SO_StaffActivity) and FoodCenterToAgency
''' is 27 (DD_FoodCenterFoodDistributionReport).
''' </summary>
FoodCenterDistribution = DD_FoodCenterFoodDistributionReport
AgencyFoodDistribution = DD_AgencyFoodDistributionReport
StateFoodDistribution = DD_StateFoodDistributionReport
FoodCenterToAgency = DD_FoodCenterFoodDistributionReport
AgencyToProxy = DD_AgencyFoodDistributionReport
StateToAgency = DD_StateFoodDistributionReport
StateFoodDistributionReport = DD_StateFoodDistributionReport
StateOffice = SO_StaffActivity
MidCertificationAssessmentReportClinic = Clinic_MidCertificationAssessment
CROneToOneParticipation = SO_MidCertificationAssessment
GroupClassRoster = Clinic_GroupClassRoster
    BreastfeedingInitiation = Clinic_BreastfeedingInitiationReport
    StateBreastfeedingInitiation = SO_BreastfeedingInitiationReport
    BFInitiationReport = SO_BreastfeedingInitiationReport
    BvsP_Site = Clinic_ParticipationVsMonthlyEnrollment
    ParticipationVsMonthlyEnrollment = SO_ParticipationVsMonthlyEnrollment
    SpecialFormula = Clinic_SpecialFormula
    DirFoodCenterMonthlyFoodDistributionReport = DD_FoodCenterFoodDistributionReport
    DirFoodCenterMonthlyFoodDistributionReportWithCalculation = DD_StateFoodDistributionReport
    DirFoodCenterMonthlyFoodDistributionCumulativeTotalsReport = DD_StateFoodDistributionReport
    InitialContact = SO_InitialContactReport
    InitialContactReportClinic = Clinic_InitialContactReport
    ''' <summary>
    ''' The alias alone fixes which numbered variant is meant. MedicalPrescription maps to
    ''' SO_SpecialFormula (10), MedicalSpecialFormulaCumulative to Clinic_SpecialFormula (2) and
    ''' MedicalSpecialFormulaAmendment to CAS_SpecialFormula (6).
    ''' </summary>
    MedicalPrescription = SO_SpecialFormula
    MedicalPrescriptionInState = SO_MedicalPrescriptionNonFormula
    MedicalPrescriptionExpirationDate = SO_SpecialFormulaExpirationDate
    MedicalPrescriptionExpirationDateInState = SO_MedicalPrescriptionNonFormulaExpirationDate
    MedicalSpecialFormulaMonthly = SO_SpecialFormula
    MedicalSpecialFormulaCumulative = Clinic_SpecialFormula
    MedicalSpecialFormulaAmendment = CAS_SpecialFormula
    MedicalFoodItemsMonthly = SO_MedicalPrescriptionNonFormula
    MedicalFoodItemsCumulative = Clinic_MedicalPrescriptionNonFormula
    MedicalFoodItemsAmendment = CAS_MedicalPrescriptionNonFormula
    WICMedPerscriptDetailsClinic = Clinic_SpecialFormula
    WICMedicalPrescriptionDetailsClinic = Clinic_MedicalPrescriptionNonFormula
    WICMedPerscriptExpired = Clinic_SpecialFormulaExpirationDate
    MedPrescriptExpir30DayPrior = Clinic_MedicalPrescriptionNonFormulaExpirationDate
    MidCertAssessment = Clinic_MidCertificationAssessment
    NoShowDetailClinic = Clinic_NoShowAppointment
    ''' <summary>
    ''' Npara, Other, PdfReport and WraparoundQuarter all equal None (0), as does an unassigned
    ''' field, so a check against None matches them as well.
    ''' </summary>
    Npara = None
    Other = None
    PdfReport = None
    WraparoundQuarter = None
    StaffActivityRpt = Clinic_StaffActivity
    StatewideEducationReport = SO_StatewideEducationReport
    RiskFactorCertificationsByCategory = SO_NutritionalRiskFactorsAtCertificationByCategory
    ReportedParticipationList = SO_ReportedParticipationList
    WicParticipationPerFNS798 = SO_WicParticipationPerFNS798
End Enum

Public Enum SqlExceptionNumberEnum
    ''' <summary>
    ''' These match SQL Server error numbers: 2627 is a PRIMARY KEY or UNIQUE constraint violation,
    ''' and 50000 is what RAISERROR reports for an ad hoc message string.
    ''' </summary>
    PrimaryKeyViolation = 2627
    CustomMessage = 50000
    ''' <summary>
    ''' Every RAISERROR call with a message string reports 50000, so matching any of these four
    ''' names tells only that the error was raised that way, not which message was raised.
    ''' </summary>
    ApplicationDefinedException = CustomMessage
    CVT_Raise_Error = CustomMessage
    CustomError50000 = CustomMessage
    MaterialContactFutureDateBreak = CustomMessage
    ''' <summary>
    ''' DuplicateEntry, KeyViolation and UniqueIndex all equal 2627, so comparing a SqlException's
    ''' Number with any of them tests for the same constraint error.
    ''' </summary>
    DuplicateEntry = PrimaryKeyViolation
    KeyViolation = PrimaryKeyViolation
    UniqueIndex = PrimaryKeyViolation
End Enum
End Namespace
