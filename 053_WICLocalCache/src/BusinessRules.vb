' Holds the rule-key constants and the single-category lookup for the BusinessRules class. Most
' constants below pair a readable member name with the exact key string of one state business
' rule. A few hold plain values instead. The shared GetBusinessRule function takes a
' BusinessRulesTypeEnum category and first resolves its name through GetCategoryName. It then
' hands the work to a three-argument overload of GetBusinessRule. Database and web failures pass
' through unchanged, and any other failure becomes a generic exception whose message names the
' category.
Imports WIC.Common
Imports MemoryMappedCache
Imports WIC.Utilities
Imports System.Security.Cryptography
Imports WIC.Security


Partial Public Class BusinessRules

#Region "Constants"
    ''' <summary>
    ''' Yes and No hold the one-letter literals "Y" and "N". They are values rather than rule keys,
    ''' unlike most of the constants that follow.
    ''' </summary>
    Private Const Yes As String = "Y"
    Private Const No As String = "N"

    ' Business rule names
    Private Const DspChildrenUnder5ChecksNotEligibleMsgs As String = "DSPCHILDRENUNDER5CHECKSNOTELIGIBLEMSGS"
    ''' <summary>
    ''' From here on, the string on the right is the rule's key and the member name on the left is
    ''' only a label. When the two differ, search for the key text, not the member name, to find
    ''' where a rule is stored or set. Most keys are upper case with no spaces, but some further
    ''' down are mixed case.
    ''' </summary>
    Private Const NameCharsMaxNumber As String = "NAMECHARSMAXNUMBER"
    Private Const EmphasizeMarkedLostStolenShecksOnChecksHistoryTab As String = "EMPHASIZEMARKEDLOSTSTOLENSHECKSONCHECKSHISTORYTAB"
    Private Const CreateGeneralNoteWhenMailingChecks As String = "CREATEGENERALNOTEWHENMAILINGCHECKS"
    Private Const ScanAllowMultiAssign As String = "SCANALLOWMULTIASSIGN"
    ''' <summary>
    ''' The member name and the key text do not match here. The key is "CLN_NutAssessIsRequired", so
    ''' any search for this rule needs that string.
    ''' </summary>
    Private Const VENAIsRequired As String = "CLN_NutAssessIsRequired"
    Private Const ShowWICCatWithRiskFactors As String = "SHOWWICCATWITHRISKFACTORS"
    Private Const SetStartDateToDOB As String = "SETSTARTDATETODOB"
    Private Const CPAFollowupRequireIssuanceFreqOnly As String = "CPA_FOLLOWUP_REQUIRE_ISSUANCEFREQ_ONLY"
    Private Const AutoWICCategory As String = "AUTOWICCATEGORY"
    Private Const ShowClinicNameInTitle As String = "SHOWCLINICNAMEINTITLE"
    Private Const GenerateIDAlert As String = "GENERATEIDALERT"
    Private Const VOCTrackPrint As String = "VOC_TRACKPRINT"
    Private Const VOCAllowed As String = "VOC_ALLOWED"
    Private Const ShowDupParticipant As String = "SHOWDUPPARTICIPANT"
    Private Const CertDateInList As String = "CERTDATEINLIST"
    Private Const ShowTerminationInformation As String = "SHOWTERMINATIONINFO"
    ''' <summary>
    ''' This key contains a hyphen ("WWOG-DISPLAY"), which sets it apart from the
    ''' underscore-separated keys around it. It must be copied exactly if it is reused elsewhere.
    ''' </summary>
    Private Const WorkWithOnsiteGroup As String = "WWOG-DISPLAY"
    Private Const StateOfficeAgency As String = "STATEOFFICEAGENCYID"
    Private Const StateOfficeClinic As String = "STATEOFFICECLINICID"
    Private Const MaximumChildAge As String = "MAXIMUMCHILDAGE"
    Private Const MinimumWomanAge As String = "MINIMUMWOMANAGE"
    Private Const MaximumWomanAge As String = "MAXIMUMWOMANAGE"
    ''' <summary>
    ''' Five keys share the prefix "DAYSVOCVALID_" and differ only in their final letter. I, P, C, B
    ''' and N line up with the member suffixes Infant, Pregnant, Child, Breastfeeding and
    ''' NonBreastfeeding in that order.
    ''' </summary>
    Private Const DaysVocValidForInfant As String = "DAYSVOCVALID_I"
    Private Const DaysVocValidForPregnant As String = "DAYSVOCVALID_P"
    Private Const DaysVocValidForChild As String = "DAYSVOCVALID_C"
    Private Const DaysVocValidForBreastfeeding As String = "DAYSVOCVALID_B"
    Private Const DaysVocValidForNonBreastfeeding As String = "DAYSVOCVALID_N"
    Private Const HealthNoteOrder As String = "HEALTHNOTESORTORDER"
    Private Const NoSubjectiveInSOAP As String = "NOSUBJECTIVEINSOAP"
    Private Const AddEducationToSOAP As String = "ADDEDUCATIONTOSOAP"
    Private Const AddAnalysisToSOAP As String = "ADDANALYSISTOSOAP"
    Private Const AddPlanToSOAP As String = "ADDPLANTOSOAP"
    Private Const ExcludeSubjective As String = "EXCLUDESUBJECTIVE"
    Private Const IncomeViewFreq As String = "INCOMEVIEWFREQ"
    Private Const EnableCopyIncome As String = "ENABLECOPYINCOME"
    Private Const InfantBloodWork As String = "INFANTBLOODWORK"
    Private Const CaptureMedicalHome As String = "CAPTUREMEDHOME"
    Private Const HospitalDischargeDateRequired As String = "HOSPITALDISCHARGEDATEREQUIRED"
    Private Const EducationContactForChecks As String = "EDCONTACTSFORCHECKS"
    Private Const CaptureTribe As String = "CAPTURETRIBE"
    Private Const ReferralLocalExtAgency As String = "REFERRALLOCALEXTAGENCY"
    Private Const ReferralsPerDay As String = "REFERRALSPERDAY"
    ''' <summary>
    ''' The key is "ASSIGNRISKSOUTSIDECERT", not a form of the member name AssignRiskValue.
    ''' </summary>
    Private Const AssignRiskValue As String = "ASSIGNRISKSOUTSIDECERT"
    Private Const DeleteEdContact As String = "DELETEEDCONTACT"
    Private Const ScreenAfterPrescreen As String = "SCREENAFTERPRESCREEN"
    Private Const SaveDupDemographics As String = "SAVDUPDEMOGRAPHICS"
    Private Const ReferBFCounselor As String = "DSPREFERTOBFPEERCOUNSELOR"
    ''' <summary>
    ''' This key begins with a digit ("1YRINFANTCERT"), unlike the member name. Code that builds or
    ''' parses keys cannot assume they start with a letter.
    ''' </summary>
    Private Const OneYearInfantCert As String = "1YRINFANTCERT"
    Private Const EndCertBeforeWeekend As String = "ENDCERTBEFOREWEEKEND"
    Private Const EndOfMonthCert As String = "CERTTOMONTHEND"
    Private Const CLN_ChildCertLength As String = "CLN_CHILDCERTLENGTH"
    Private Const PhysicallyPresent As String = "PHYSICALLYPRESENT"
    Private Const RequireBlood As String = "REQUIREBLOOD"
    ''' <summary>
    ''' The key "CHKSUBSEQCERT" is much shorter than the member name CheckCertification. Look it up
    ''' by this key text.
    ''' </summary>
    Private Const CheckCertification As String = "CHKSUBSEQCERT"
    Private Const HtWtRequired As String = "REQUIREHTWTIFNOTPHYSICALLYPRESENT"
    Private Const RequiredBloodIfNotPhysicallyPresent As String = "REQUIREBLOODIFNOTPHYSICALLYPRESENT"
    ''' <summary>
    ''' BWRequireNote and BWIssuanceLimit use mixed-case keys identical to their member names,
    ''' unlike the upper-case keys around them.
    ''' </summary>
    Private Const BWRequireNote As String = "BWRequireNote"
    Private Const BWIssuanceLimit As String = "BWIssuanceLimit"
    Private Const ReportHeading As String = "REPORTHEADING"
    Private Const VendorIdLength As String = "VENDORIDLENGTH"
    Private Const StampNumberLength As String = "STAMPNUMBERLENGTH"
    Private Const OtherWICProgramsServed As String = "OTHERWICPROGRAMSSERVED"
    Private Const FormulaWholesalerEnabled As String = "FORMULAWHOLESALERENABLED"
    Private Const FiscalYearEnd As String = "FISCALYEAREND"
    Private Const PrimaryAgency As String = "PRIMARYAGENCY"
    Private Const SaveVendorLetters As String = "SAVEVENDORLETTERS"
    Private Const ComplaintCurrentDate As String = "VNDR_COMPLAINT_CURR_DATE"
    Private Const CaseloadServicesite As String = "CASELOAD_BY_SERVICESITE"
    Private Const VendorIDAssignmentMethod As String = "VENDOR_ID_ASSIGNMENT_METHOD"
    ''' <summary>
    ''' This run of keys all start with "MONTHEND_INCL_". Each one names a separate month-end
    ''' output, covering tables, files, reconciliations and the required and optional report groups.
    ''' </summary>
    Private Const IncludeCaseCounts As String = "MONTHEND_INCL_CASELOADCOUNTS"
    Private Const IncludeHighRiskData As String = "MONTHEND_INCL_HIGHRISK_DATA"
    Private Const IncludeCaseloadUnduplicatedTables As String = "MONTHEND_INCL_CASELOADUNDUP_TBLS"
    Private Const IncludeDualEnrollmentTables As String = "MONTHEND_INCL_DUALENROLLMENT_TBLS"
    Private Const IncludeParticipantFormula As String = "MONTHEND_INCL_PARTICIPANTFORMULA_TBL"
    Private Const IncludeCaseloadProjection As String = "MONTHEND_INCL_CASELOADPROJECTION_TBL"
    Private Const IncludeRedemptionTables As String = "MONTHEND_INCL_REDEMPRECON_TBL"
    Private Const IncludeCDCFiles As String = "MONTHEND_INCL_CDC_FILES"
    Private Const IncludeBankReconciliation As String = "MONTHEND_INCL_BANK_RECON"
    Private Const IncludeFinancialReports As String = "MONTHEND_INCL_FINANCIAL_RPTS"
    Private Const IncludeHighRiskReports As String = "MONTHEND_INCL_HIGHRISK_RPTS"
    Private Const IncludeOptionalCaseloadReports As String = "MONTHEND_INCL_OPT_CASELOAD_RPTS"
    Private Const IncludeOptionalNutritionReports As String = "MONTHEND_INCL_OPT_NUTRITION_RPTS"
    Private Const IncludeOptionalEnrollmentReports As String = "MONTHEND_INCL_OPT_ENROLLMENT_RPTS"
    Private Const IncludeOptionalFoodInstrumentReports As String = "MONTHEND_INCL_OPT_FOODINSTRUMENT_RPTS"
    Private Const IncludeOptionalOperationReports As String = "MONTHEND_INCL_OPT_OPERATION_RPTS"
    Private Const IncludeOptionalVendorReports As String = "MONTHEND_INCL_OPT_VENDOR_RPTS"
    ''' <summary>
    ''' From here to the banking keys, most rule keys carry the "EOD_" prefix. The exceptions are
    ''' BankingStateCode ("BANKINGSTATECD") and the MinimumNumberOfContacts key below. The prefix is
    ''' part of the key string itself, not something added in code.
    ''' </summary>
    Private Const EOD3MonthRollingAvNbrStdDeviations As String = "EOD_3MONTH_ROLLING_AVG_NBR_STD_DEVIATIONS"
    Private Const EOD3MonthRollingAvgVarianceMethod As String = "EOD_3MONTH_ROLLING_AVG_VARIANCE_METHOD"
    Private Const EOD3MonthRollingAvg As String = "EOD_3MONTHROLLINGAVG"
    Private Const ProcSanctionPoints As String = "EOD_PROCESSSANCTIONPOINTS"
    Private Const ProcPendingDisqualifications As String = "EOD_PROCESSPENDINGDISQUALIFICATION"
    Private Const ProcPeerGroupFITypePriceHist As String = "EOD_PROCESSPEERGROUPFITYPEPRICEHIST"
    Private Const ProcMemberAdjustments As String = "EOD_PROCESSMEMBERADJUSTMENTS"
    Private Const ProcMemberArchives As String = "EOD_PROCESSMEMBERARCHIVES"
    Private Const ProcMemberPurges As String = "EOD_PROCESSMEMBERPURGES"
    Private Const BankPaidFileImport As String = "EOD_BANKINGPAIDFILEIMPORT"
    Private Const SendReceiveExternalFiles As String = "EOD_SENDRECEIVEEXTERNALFILES"
    Private Const BankPriceFileExport As String = "EOD_BANKINGPRICEFILEEXPORT"
    Private Const BankStampFileExport As String = "EOD_BANKINGSTAMPFILEEXPORT"
    Private Const BankVendorFileExport As String = "EOD_BANKINGVENDORFILEEXPORT"
    Private Const BankIssuanceFileExport As String = "EOD_BANKINGISSUANCEFILEEXPORT"
    ''' <summary>
    ''' The member name and the key are spelled differently ("Exoprt" against "EXPORT"). The key
    ''' text is the one that identifies the rule.
    ''' </summary>
    Private Const BankStopPayFileExoprt As String = "EOD_BANKINGSTOPPAYFILEEXPORT"
    Private Const ExtDualParticipation As String = "EOD_EXTERNALDUALPARTICIPATION"
    Private Const RunVendorProcess As String = "EOD_RUNVENDORPROCESSES"
    Private Const ReInstateVendorProc As String = "EOD_REINSTATEVENDORS"
    Private Const BankingStateCode As String = "BANKINGSTATECD"
    Private Const ReApplyBankExceptions As String = "EOD_REAPPLYBANKEXCEPTIONS"
    ''' <summary>
    ''' MinimumNumberOfContacts maps to "EDCONTACTFORFI_INDIVCOUNT". Nothing in that key repeats the
    ''' member name.
    ''' </summary>
    Private Const MinimumNumberOfContacts As String = "EDCONTACTFORFI_INDIVCOUNT"
    ''' <summary>
    ''' These fourteen package keys begin with a category letter: C, B, P, N or I. Child,
    ''' breastfeeding, pregnant and non-breastfeeding each have quarter, half and three-quarter
    ''' keys. Infant has only half and three-quarter keys, so there are three plus three plus three
    ''' plus three plus two.
    ''' </summary>
    Private Const MaxDaysQuarterPackageChild As String = "C_MAX_DAYS_QUARTER_PACKAGE"
    Private Const MaxDaysHalfPackageChild As String = "C_MAX_DAYS_HALF_PACKAGE"
    Private Const MaxDaysThreeQuarterPackageChild As String = "C_MAX_DAYS_THREE_QUARTER_PACKAGE"
    Private Const MaxDaysQuarterPackageBreastfeeding As String = "B_MAX_DAYS_QUARTER_PACKAGE"
    Private Const MaxDaysHalfPackageBreastfeeding As String = "B_MAX_DAYS_HALF_PACKAGE"
    Private Const MaxDaysThreeQuarterPackageBreastfeeding As String = "B_MAX_DAYS_THREE_QUARTER_PACKAGE"
    Private Const MaxDaysQuarterPackagePregnant As String = "P_MAX_DAYS_QUARTER_PACKAGE"
    Private Const MaxDaysHalfPackagePregnant As String = "P_MAX_DAYS_HALF_PACKAGE"
    Private Const MaxDaysThreeQuarterPackagePregnant As String = "P_MAX_DAYS_THREE_QUARTER_PACKAGE"
    Private Const MaxDaysQuarterPackageNonBreastfeeding As String = "N_MAX_DAYS_QUARTER_PACKAGE"
    Private Const MaxDaysHalfPackageNonBreastfeeding As String = "N_MAX_DAYS_HALF_PACKAGE"
    Private Const MaxDaysThreeQuarterPackageNonBreastfeeding As String = "N_MAX_DAYS_THREE_QUARTER_PACKAGE"
    Private Const MaxDaysHalfPackageInfant As String = "I_MAX_DAYS_HALF_PACKAGE"
    Private Const MaxDaysThreeQuarterPackageInfant As String = "I_MAX_DAYS_THREE_QUARTER_PACKAGE"
    Private Const ReprintStolen As String = "REPRINTSTOLEN"
    Private Const ComplianceBuyEventFollowup As String = "EVNT_FLLUP_CMPL_BUY"
    ''' <summary>
    ''' ONUS and TRANSIT are the only keys in this region that are a single bare word identical to
    ''' the member name.
    ''' </summary>
    Private Const ONUS As String = "ONUS"
    Private Const TRANSIT As String = "TRANSIT"
    ''' <summary>
    ''' The key literal for ComplianceBuyChecksReturned includes a trailing space after "RETURNED".
    ''' It is passed on exactly as written.
    ''' </summary>
    Private Const ComplianceBuyChecksReturned As String = "EVNT_FLLUP_CMPL_BUY_RETURNED "
    Private Const AgencySiteLength As String = "AGENCY_SITE_LENGTH"
    Private Const RecalculatePeergroupPricing As String = "PEERGROUPRECALCULATIONS"
    Private Const CertLimitWithPendingIdProof As String = "CERTLIMITWITHPENDINGIDPROOF"
    Private Const CertLimitWithPendingResidencyProof As String = "CERTLIMITWITHPENDINGRESIDENCYPROOF"
    ''' <summary>
    ''' The four delivery-type keys share the prefix "FI_ENABLE_DELIVERYSYSTEMTYPE_" and end in
    ''' CHECK, VOUCHER, DISTRIBUTIONLIST and EBT.
    ''' </summary>
    Private Const EnableDeliveryTypeCheck As String = "FI_ENABLE_DELIVERYSYSTEMTYPE_CHECK"
    Private Const EnableDeliveryTypeVoucher As String = "FI_ENABLE_DELIVERYSYSTEMTYPE_VOUCHER"
    Private Const EnableDeliveryTypeDistributionList As String = "FI_ENABLE_DELIVERYSYSTEMTYPE_DISTRIBUTIONLIST"
    Private Const EnableDeliveryTypeEBT As String = "FI_ENABLE_DELIVERYSYSTEMTYPE_EBT"
    Private Const AutoAddBfItems As String = "AUTOADDEBFITEMS"
    Private Const PendingIdProofValueChild As String = "PENDINGIDPROOFVALUECHILD"
    Private Const PendingIdProofValueWoman As String = "PENDINGIDPROOFVALUEWOMAN"
    Private Const PendingResidencyProofValue As String = "PENDINGRESIDENCYPROOFVALUE"
    Private Const PendingDisqualificationFormula As String = "USE_DISQUALIFICATION_FORMULA"
    Private Const PendingDisqualificationDays As String = "PENDINGDISQUALIFICATION"
    Private Const VouchersPerPeriod As String = "VOUCHERSPERPERIOD"
    Private Const CheckOverlayId As String = "CHECKOVERLAYID"
    Private Const ClientAdjEligibility As String = "CLIENTADJELIGIBILITY"
    Private Const ResetAdjEligibility As String = "RESETADJELIGIBILITY"
    ''' <summary>
    ''' The five default food package keys share "DEFAULT_FOOD_PKG_". Their suffixes are INFANT,
    ''' CHILD, BF, NONBF and PREGNANT, one per participant category.
    ''' </summary>
    Private Const DefaultFoodPkgInfant As String = "DEFAULT_FOOD_PKG_INFANT"
    Private Const DefaultFoodPkgChild As String = "DEFAULT_FOOD_PKG_CHILD"
    Private Const DefaultFoodPkgBF As String = "DEFAULT_FOOD_PKG_BF"
    Private Const DefaultFoodPkgNonBF As String = "DEFAULT_FOOD_PKG_NONBF"
    Private Const DefaultFoodPkgPregnant As String = "DEFAULT_FOOD_PKG_PREGNANT"
    Private Const FIExpirationDays As String = "FI_EXPIRATION_DAYS"
    Private Const PasswordResetValue As String = "PASSWORDRESETVALUE"
    Private Const PasswordDaysValue As String = "PASSWORDEXPIRATIONINDAYS"
    Private Const NoteSortOrder As String = "NOTESORTORDER"
    Private Const BloodworkNeededBefore1stBirthday As String = "AGEINMONTHSTOSTARTINFANTBLOODWORK"
    Private Const PriceSurveyByUPC As String = "PRICESURVEYBYUPC"
    ''' <summary>
    ''' From here most keys are mixed case and equal to their member names, in contrast to the
    ''' upper-case keys above.
    ''' </summary>
    Private Const CommunicateParticipantsExternally As String = "CommunicateParticipantsExternally"
    Private Const LogonOnlyValidExternally As String = "LogonOnlyValidExternally"
    Private Const UseCostContainmentOfOver50Vendors As String = "UseCostContainmentOfOver50Vendors"
    Private Const DayToCalculateOver50VendorPrices As String = "DayToCalculateOver50VendorPrices"
    Private Const UseHttpsDuringDatasync As String = "UseHttpsDuringDatasync"
    Private Const EODCostContainmentOnlyUses3MonthAvg As String = "EOD_CostContainmentOnlyUses3MonthAvg"
    Private Const EODExportingVelvirexDataWarehouseFiles As String = "EOD_ExportMissourDataWarehouseFiles"
    Private Const ExternalSearchEnabled As String = "ExternalSearchEnabled"
    Private Const ExternalIDName As String = "ExternalIDName"
    Private Const RaceButtonEnabledOnPrescreen As String = "RaceButtonEnabledOnPrescreen"
    Private Const ExternalSystemState As String = "ExternalSystemState"
    Private Const DatasyncIncludesExternalID As String = "DatasyncIncludesExternalID"
    Private Const ExternalUpdatesEnabled As String = "ExternalUpdatesEnabled"
    Private Const EnableNewDirectDistribution As String = "EnableNewDirectDistribution"
    Private Const UserIdMinLength As String = "UserIdMinLength"
    Private Const UserIdMaxLength As String = "UserIdMaxLength"
    Private Const EODBankUsesCSCFileFormat As String = "EOD_BANKINGFILESUSECSCFORMAT"
    Private Const BankAccountNumLength As String = "BankAccountNumLength"
    Private Const UseStatewidePricing As String = "UseStatewidePricing"
    Private Const IncludeCheckDigit As String = "IncludeCheckDigit"
    ''' <summary>
    ''' The member name carries a leading "d", but the key does not. The key is
    ''' "FoodPackageImplementationDate".
    ''' </summary>
    Private Const dFoodPackageImplementationDate As String = "FoodPackageImplementationDate"

    ''' <summary>
    ''' These keys group by prefix: RPT_ for a report setting, APT_ for appointment settings and
    ''' DSP_ for a display setting.
    ''' </summary>
    Private Const IneligibleReportDateRangeEnable As String = "RPT_INELIGIBILITY_DATEENABLED"
    Private Const AppointmentConfirmedDialogEnabled As String = "APT_CONFIRMDIALOGENABLED"
    Private Const DisplayClassesInMissedAppointmentFollowup As String = "DSP_CLASSES_IN_MISSED_APT_FOLLWUP"
    Private Const AppointmentWeekViewEnabled As String = "APT_WEEKVIEWENABLED"
    Private Const AppointmentReminderEmailEnabled As String = "APT_REMINDEREMAILENABLED"
    Private Const AppointmentReminderLogDetailsEnabled As String = "APT_REMINDERLOGDETAILSENABLED"

    ''' <summary>
    ''' The member name is TabletModel but the key is "SIGPADMODEL".
    ''' </summary>
    Private Const TabletModel As String = "SIGPADMODEL"

    Private Const VendorScanEnabled As String = "VENDOR_SCAN_DOC"
    Private Const CertNoticeAutomaticPrint As String = "CERT_NOTICE_AUTOMATICPRINT"
    Private Const MonthEndInclStateDefinedRPTS As String = "MONTHEND_INCL_STATE_DEFINED_RPTS"
    Private Const ClnRemoveDefaultRace As String = "CLN_RemoveDefaultRace"
    Private Const ClnMedicalUpdateLabel As String = "CLN_MedicalUpdateLabel"
    Private Const ClnSOAPIsRequired As String = "CLN_SOAPIsRequired"
    Private Const ClnNutritionEducationIsRequired As String = "CLN_NutritionEducationIsRequired"
    Private Const ClnDefaultStaffID As String = "CLN_DefaultStaffID"
    Private Const HideMedicaidID As String = "HideMedicaidID"
    Private Const ClnCaptureStaffSignature As String = "CLN_CaptureStaffSignature"
    Private Const IncludeGrantees As String = "IncludeGrantees"
    Private Const GranteeName As String = "GranteeName"

    ''' <summary>
    ''' The key is "HIDESSN", which is shorter than the member name HideSocialSecurityNo.
    ''' </summary>
    Private Const HideSocialSecurityNo As String = "HIDESSN"
    ''' <summary>
    ''' Both copy-window keys begin "DAYSALLOW". Their member names use the digit 4 where the keys
    ''' do not.
    ''' </summary>
    Private Const DaysAllowowed4IncomeCopy As String = "DAYSALLOWINCOMECOPY"
    Private Const DaysAllowed4ResidencyProofCopy As String = "DAYSALLOWRESIDENCYCOPY"
    Private Const EnableCopyResidency As String = "ENABLECOPYRESIDENCY"
    Private Const HidePrePregnancyHeight As String = "HIDE_PREPREGNANCY_HEIGHT"
    ''' <summary>
    ''' These three CLN_ keys use upper-case key text even though their member names are mixed case.
    ''' </summary>
    Private Const CLN_SuppressBirthDataOnGrowthGrid As String = "CLN_SUPPRESS_BIRTH_DATA_ON_GROWTH_GRID"
    Private Const CLN_AllowUnknownBirthHtWt As String = "CLN_ALLOW_UNKNOWN_BIRTH_HT_WT"
    Private Const CLN_AllowUnknownHtWt As String = "CLN_ALLOW_UNKNOWN_HT_WT"

    Private Const CollectMaterialsGiven As String = "COLLECTMATERIALGIVEN"
    Private Const CLN_IncludeNotesSubject As String = "CLN_INCLUDENOTESSUBJECT"

    Private Const CLN_ShowCertificationHistory As String = "CLN_SHOWCERTIFICATIONHISTORY"
    Private Const CLN_EnableCheckImagePreview As String = "CLN_EnableCheckImagePreview"

    Private Const CLN_CVBPrintNotToExceed As String = "CLN_CVBPrintNotToExceed"

    Private Const PrintBreastpumpRelease As String = "PRINT_BREAST_PUMP_RELEASE"

    Private Const EBTConnTimeout As String = "EBT_CONNECTION_TIMEOUT"
    Private Const EBTAgencyBIN As String = "EBT_AGENCY_BIN"

    ''' <summary>
    ''' The three BMI growth grid keys give a minimum, a maximum and an interval. Their key text
    ''' uses mixed case with underscores.
    ''' </summary>
    Private Const BMIGrowthGridRangeMin As String = "BMI_Growth_Grid_Range_Min"
    Private Const BMIGrowthGridRangeMax As String = "BMI_Growth_Grid_Range_Max"
    Private Const BMIGrowthGridIntervalValue As String = "BMI_Growth_Grid_Interval"

    Private Const VNDRSanctionLimit As String = "VNDR_SANCTION_LIMIT"
    Private Const ChequePrinterNameTrayOverride As String = "CHEQUE_PRINTERNAME_TRAY_OVERRIDE"
    Private Const ServiceSiteLength As String = "SERVICE_SITE_LENGTH"
    Private Const VendorGeoAreaGroupingMode As String = "VEND_GEOAREA_MODE"

    ''' <summary>
    ''' The three pending-proof keys share "CLN_AllowPendingProof_" and end in Residency, ID and
    ''' Income.
    ''' </summary>
    Private Const CLNAllowPendingProofResidency As String = "CLN_AllowPendingProof_Residency"
    Private Const CLNAllowPendingProofID As String = "CLN_AllowPendingProof_ID"
    Private Const CLNAllowPendingProofIncome As String = "CLN_AllowPendingProof_Income"
    ''' <summary>
    ''' The MIMETO rules cover server choice, the retry count and the wait between web retries.
    ''' </summary>
    Private Const UseLocalMIMETOServer As String = "UseLocalMIMETOServer"
    ''' <summary>
    ''' Unlike their member names, the two retry keys carry no MIMETO prefix. They are
    ''' "NumberOfWebRetries" and "TimeBetweenWebRetries".
    ''' </summary>
    Private Const MIMETONumberOfWebRetries As String = "NumberOfWebRetries"
    Private Const MIMETOTimeBetweenWebRetries As String = "TimeBetweenWebRetries"

    ''' <summary>
    ''' The "cnst" prefix belongs only to the member name. The key begins "BankEx_".
    ''' </summary>
    Private Const cnstBankEx_AllowPostToVoidedFI As String = "BankEx_AllowPostToVoidedFI"

    ''' <summary>
    ''' This member is written in upper case with underscores, and its key is the same text.
    ''' </summary>
    Private Const MAX_SEARCH_ROWS_RETURNED As String = "MAX_SEARCH_ROWS_RETURNED"
    Private Const AllowFutureBenefitsWithinDays As String = "CLN_AllowFutureBenefitsWithinDays"
    Private Const InitialContactTypeDefault As String = "CLN_InitialContactTypeDefault"
    Private Const DirectShipPrintOrder As String = "DirectShipPrintOrder"
    Private Const DirectShipPrintReceipt As String = "DirectShipPrintReceipt"
    Private Const CreateMCAs As String = "CreateMCAs"
    ''' <summary>
    ''' The key "CLN_InfantAgeMCADueInMonths" holds the word Age, which the member name
    ''' InfantMCADueInMonths leaves out.
    ''' </summary>
    Private Const InfantMCADueInMonths As String = "CLN_InfantAgeMCADueInMonths"
    Private Const DirectDistEnableInternalInventory As String = "DD_EnableInternalInventory"
    Private Const DirectDistEnableQuickBooks As String = "DD_EnableQuickBooks"
    Private Const PromptForPFDTUAdjustment As String = "CLN_PromptForPFDTUAdjustment"
    Private Const IncludeDirectDistributionEODReports As String = "EOD_INCL_OPT_DD_RPTS"
    Private Const IncludeDirectDistributionEOMReports As String = "MONTHEND_INCL_OPT_DD_RPTS"
    Private Const BenefitsStartOnFirstDayOfMonth As String = "CLN_BenefitsStartOnFirstDayOfMonth"
    Private Const CreateInitialMonthToMonthBenefit As String = "CLN_CreateInitialMonthToMonthBenefit"
    Private Const SuggestLastBenefitForChildren As String = "CLN_SuggestLastBenefitForChildren"
    Private Const AllowDelayBloodwork As String = "CLN_ALLOWDELAYBLOODWORK"
    Private Const PrintAgencyClinicInfoInChecks As String = "PrintAgencyClinicInfoInChecks"
    Private Const CLNUseCrystalReportCheckLayout As String = "CLN_UseCrystalReportCheckLayout"
    Private Const GestationDiabetesReminder As String = "GestationDiabetesReminder"
    ''' <summary>
    ''' The four substitution keys are mixed case. The infant ones separate variants by the digits
    ''' in "1LMcf" and "245LMcf".
    ''' </summary>
    Private Const SUBSTITUTION_WOMEN_LMCF As String = "SubstitutionWomenLMcf"
    Private Const SUBSTITUTION_CHILDREN_LMCF As String = "SubstitutionChildrenLMcf"
    Private Const SUBSTITUTION_INFANTS_1LMCF As String = "SubstitutionInfants1LMcf"
    Private Const SUBSTITUTION_INFANTS_245LMCF As String = "SubstitutionInfants245LMcf"
    Private Const CLN_INFANT_CERT_LENGTH As String = "CLN_INFANTCERTLENGTH"
    Private Const CLN_INFANT_RECERT_BEFORE_1STBIRTHDAY As String = "CLN_INFANTRECERTBEFORE1STBIRTHDAY"
    Private Const USES_BATCH_ISSUANCE As String = "UsesBatchIssuance"
    Private Const BATCH_ISSUANCE_LDTU_LOOK_AHEAD_DAYS As String = "BatchIssuanceLdtuLookAheadDays"
    Private Const PRIMARY_CARDHOLDER_AGE_LIMIT As String = "PrimaryCardholderAgeLimit"
    Private Const EBT_OFFLINE As String = "EBT_OFFLINE"
    Private Const VNDR_COMPBUY_FI_ENABLE_DELIVERYTYPE_EBT As String = "VNDR_COMPBUY_FI_ENABLE_DELIVERYTYPE_EBT"
    ''' <summary>
    ''' The four CERTLIMITWITH keys here have upper-case member names that equal their keys. That
    ''' differs from the earlier CertLimitWithPending members, whose names are mixed case.
    ''' </summary>
    Private Const CERTLIMITWITHPENDINGINCOMEPROOF As String = "CERTLIMITWITHPENDINGINCOMEPROOF"
    Private Const CERTLIMITWITHRF503NOBLOOD As String = "CERTLIMITWITHRF503NOBLOOD"
    Private Const CERTLIMITWITHRF503NOHW As String = "CERTLIMITWITHRF503NOHW"
    Private Const CERTLIMITWITHDELAYEDBLOODWORK As String = "CERTLIMITWITHDELAYEDBLOODWORK"
    ''' <summary>
    ''' The VNDR_ keys from here through VNDR_HICOST_FI_MIN_NO_FI_PER_VNDR use member names equal to
    ''' their key strings.
    ''' </summary>
    Private Const VNDR_SMALLVOL_THRESHOLD As String = "VNDR_SMALLVOL_THRESHOLD"
    Private Const VNDR_SMALLVOL_TOTALREDEEM As String = "VNDR_SMALLVOL_TOTALREDEEM"
    Private Const VNDR_HICOST_VNDR_SUM_MIN_NUM_FI As String = "VNDR_HICOST_VNDR_SUM_MIN_NUM_FI"
    Private Const VNDR_HICOST_VNDR_SUM_AVG_PRICE_DIFF As String = "VNDR_HICOST_VNDR_SUM_AVG_PRICE_DIFF"
    Private Const VNDR_REDEMPCHANGE_LIMIT As String = "VNDR_REDEMPCHANGE_LIMIT"
    Private Const VNDR_LOWVAR_MIN_NUM_FI As String = "VNDR_LOWVAR_MIN_NUM_FI"
    Private Const VNDR_LOWVAR_HI_LOW_PRICE_DIFF As String = "VNDR_LOWVAR_HI_LOW_PRICE_DIFF"
    Private Const VNDR_LARGE_NUM_FI_REDEEM_THRESHOLD As String = "VNDR_LARGE_NUM_FI_REDEEM_THRESHOLD"
    Private Const VNDR_HICOST_FI_PERCENT_MAX_AMT As String = "VNDR_HICOST_FI_PERCENT_MAX_AMT"
    Private Const VNDR_HICOST_FI_MIN_NO_FI_PER_VNDR As String = "VNDR_HICOST_FI_MIN_NO_FI_PER_VNDR"
    ''' <summary>
    ''' The keys for RF133P and RF131P keep the spelling "Mesurements" as written. Any lookup must
    ''' match that text exactly.
    ''' </summary>
    Private Const UseTwoMostRecentMesurementsRF133P As String = "UseTwoMostRecentMesurementsRF133P"
    Private Const HIGHCOSTMINFOODITEMS As String = "HIGHCOSTMINFOODITEMS"
    Private Const TERMNOTICEWARNINGPERIOD As String = "TERMNOTICEWARNINGPERIOD"
    Private Const INCOMPCERTLIMITPREGNANT As String = "INCOMPCERTLIMITPREGNANT"
    Private Const INCOMPCERTLIMITMIGRANT As String = "INCOMPCERTLIMITMIGRANT"
    Private Const INCOMPCERTLIMITOTHER As String = "INCOMPCERTLIMITOTHER"
    Private Const UseTwoMostRecentMesurementsRF131P As String = "UseTwoMostRecentMesurementsRF131P"
    ''' <summary>
    ''' OnSiteGroupDisplayAll and OnSiteGroupDisplayOldest hold the single letters "M" and "H". They
    ''' are values rather than rule names.
    ''' </summary>
    Private Const OnSiteGroupDisplayAll As String = "M"
    Private Const OnSiteGroupDisplayOldest As String = "H"
    ''' <summary>
    ''' This is the only Integer constant in the region; every other constant is a String.
    ''' </summary>
    Private Const InfantBloodWorkDefaultValue As Integer = 0
    ''' <summary>
    ''' CertDateInListEffective holds the eight-letter value "EFFECTIV", not a rule key.
    ''' </summary>
    Private Const CertDateInListEffective As String = "EFFECTIV"

#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes a debugger running with Just My Code step over this function.
    ''' Exceptions raised inside it are treated as coming from non-user code, so they surface at the
    ''' caller.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Shared Function GetBusinessRule(ByVal category As BusinessRulesTypeEnum) As StateBusinessRule

        ' strCategory starts empty so the final Catch can always build its message. If
        ' GetCategoryName itself throws, the name is still empty and the message reads
        ' "BusinessRule  does not exist", with two spaces.
        Dim strCategory = String.Empty

        Try

            ' The category name is fetched before the lookup only so the fallback message below
            ' can name it. The function makes no other use of the name.
            strCategory = GetCategoryName(category)

            ' The work is delegated to the three-argument overload, passing False and True for its
            ' extra parameters. Whatever StateBusinessRule that overload returns goes straight
            ' back to the caller.
            Return GetBusinessRule(category, False, True)

        Catch sqlException As System.Data.SqlClient.SqlException

            ' A bare Throw rethrows the original SqlException with its stack trace intact.
            ' Database failures therefore reach the caller as themselves, not as the generic "does
            ' not exist" message.
            Throw

        Catch exception As Net.WebException

            ' WebException is passed through the same way, so a network failure is never reported
            ' as a missing rule. These specific Catch clauses must stay above the general one,
            ' because VB uses the first clause whose type matches.
            Throw

        Catch exception As Exception

            ' Every other exception becomes a new Exception carrying only this message. For a
            ' category whose name resolves to "FOO", the caller sees "BusinessRule FOO does not
            ' exist". The original exception's type and message are not part of what is thrown.
            Throw New Exception("BusinessRule " & strCategory & " does not exist")

        End Try

    End Function


End Class
