' Turns a category, chosen either by enum member or by raw stored name, into a lookup list. The
' list is read from one reference-dictionary DataView that sits in a Shared field and is loaded
' from the local cache on first use. DictionaryCategoryEnum gives each category a fixed number,
' and many extra members reuse those numbers as aliases; GetCategoryName maps a number to the
' stored CATEGORY text through the private constants. SetCategory narrows the shared view by
' category, active flag and hidden flag and sorts it, after which GetDescriptions or GetList read
' it into strings or DictionaryListItem objects. IsValidItem and GetListItemDescription call
' GetList and scan its items for a matching ExternalID, and because every lookup reuses the same
' view, setting the filter and reading the rows must happen back to back.
Imports Wic.LocalCache.LocalReferenceData

''' <summary>
''' All members are Shared and the only state is the cached view, so callers use the class through
''' its type name; an instance would hold nothing of its own.
''' </summary>
Public Class Dictionary

    ''' <summary>
    ''' Each constant is a CATEGORY value compared in SetCategory's filter, so it must equal the
    ''' text stored in the cache; the constant name is only a label for GetCategoryName.
    ''' </summary>
    Private Const NoteSubject As String = "NOTESUBJECT"
    ''' <summary>
    ''' Several constants share a name with enum members below when case is ignored, such as GENDER
    ''' and Gender, STATE and State, and TANF, MEDICAID, FDPIR, OTHER and FINALDISPOSITION. They do
    ''' not clash because outside the enum its members are reached only as
    ''' DictionaryCategoryEnum.Name, so an unqualified name in GetCategoryName means the string
    ''' constant declared here.
    ''' </summary>
    Private Const GENDER As String = "GENDER"
    ''' <summary>
    ''' The stored key, not the constant name, is what reaches the filter: dcProgram (2) returns
    ''' PROGRAM, so the rows read are those whose CATEGORY is "PROGRMCODE". When tracing a category
    ''' from the data back to code, search these constants by value rather than by name.
    ''' </summary>
    Private Const PROGRAM As String = "PROGRMCODE"
    Private Const GROUPEDU As String = "GRPEDTOPIC"
    Private Const TERMREASON As String = "TERMREASON"
    ''' <summary>
    ''' Holds the same key as FOLLOWUPMETHOD and NEMETHOD, so contact method, follow-up method and
    ''' nutrition education method all read one list.
    ''' </summary>
    Private Const CONTACTMETHOD As String = "NEMETHOD"
    ''' <summary>
    ''' Read for dcNoteType (6) and its alias csHealthNoteTypes, so both list the rows stored under
    ''' "NOTETYPE".
    ''' </summary>
    Private Const NOTETYPE As String = "NOTETYPE"
    Private Const BFAMOUNTCODE As String = "BFAMOUNT"
    Private Const RESIDENCYPROOF As String = "RESIDPROOF"
    Private Const CHILDIDPROOF As String = "IDPRFCHILD"
    Private Const WOMANIDPROOF As String = "IDPRFWOMAN"
    Private Const REASONNOTPRESENT As String = "REASONNOTPRESENT"
    Private Const HOUSEHOLDSMOKE As String = "HOUSEHOLDSMOKE"
    Private Const INFCONDPP As String = "INFCONDPP"
    Private Const BFStopReason As String = "BFSTOPRSN"
    Private Const SMOKECHANGE As String = "SMOKCHANGE"
    Private Const TVVIDEOAMOUNT As String = "TVVIDEOAMOUNT"
    Private Const HOWHEARD As String = "HOWHEARD"
    Private Const DISABILITY As String = "DISABILITY"
    Private Const INSURANCETYPE As String = "INSTYPE"
    Private Const TYPEMEDICALHOME As String = "TYPMEDHOME"
    Private Const HARDSHIP As String = "HARDSHIP"
    Private Const LANGUAGE As String = "LANGUAGE"
    Private Const MARITALSTATUS As String = "MARITALSTS"
    Private Const EDUCATIONLEVEL As String = "EDULEVEL"
    Private Const REGISTERTOVOTE As String = "REGISTERTOVOTE"
    Private Const STATE As String = "STATE"
    Private Const MULTIVITAMINCONSUMPTION As String = "MULTIVITCONSUMPTION"
    Private Const INCOMEPROOF As String = "INCOMPROOF"
    ''' <summary>
    ''' Read for dcFoodStamps (29) and for every alias set to that number, such as FoodStampID,
    ''' ADJUNCTIVEPROOF_FOODSTAMP and ParticipantIncome, so all of them list the rows stored under
    ''' "SNAPPROOF".
    ''' </summary>
    Private Const FOODSTAMPS As String = "SNAPPROOF"
    Private Const TANF As String = "TANFPROOF"
    Private Const MEDICAID As String = "MEDICAIDPROOF"
    Private Const FDPIR As String = "FDPIRPROOF"
    Private Const OTHER As String = "OTHERPROOF"
    Private Const INCOMFREQD As String = "INCOMFREQD"
    Private Const INCOMFREQ As String = "INCOMFREQ"
    Private Const FEEDMETHOD As String = "FEEDMETHOD"
    Private Const INELIGIBILITYREASON As String = "RSNINELIG"
    Private Const CORRESPONDENCLANGUAGES As String = "DOCMNTLANG"
    Private Const TRIBE As String = "TRIBE"
    Private Const STATEREFERRAL As String = "STREFERRAL"
    Private Const INACCMEASR As String = "INACCMEASR"
    Private Const ISSUANCEFREQUENCY As String = "ISSUEFREQ"
    Private Const FOLLOWUPFREQUENCY As String = "FLLWUPFREQ"
    Private Const FOLLOWUPMETHOD As String = "NEMETHOD"
    ''' <summary>
    ''' Holds the same key as NETYPE, so follow-up type and nutrition education type read one list.
    ''' </summary>
    Private Const FOLLOWUPTYPE As String = "NETYPE"
    Private Const IMMUNIZATIONSTATUS As String = "IMMSTATUS"
    ''' <summary>
    ''' Reached through dcReasonBloodworkNotCollected (47), whose number the aliases BloodWorkExcp,
    ''' ReasBloodwrkNotCllcked and BloodlevelExcReason share, so all four enum names read this one
    ''' key.
    ''' </summary>
    Private Const BLDWRKEXCP As String = "BLDWRKEXCP"
    Private Const VACCINECOVERAGETEXT As String = "VACCVRGTXT"
    Private Const CHILDGOAL As String = "CHILDGOAL"
    Private Const INFANTGOAL As String = "INFANTGOAL"
    Private Const WOMANGOAL As String = "WOMANGOAL"
    Private Const GOALRESULT As String = "GOALRESULT"
    ''' <summary>
    ''' GetCategoryName returns this constant only on the dcNutritionEducationMethod (54) branch,
    ''' which the alias EducationMethodType also reaches because it has the same number.
    ''' </summary>
    Private Const NEMETHOD As String = "NEMETHOD"
    Private Const NETYPE As String = "NETYPE"
    Private Const FORMULACLASS As String = "FORMULACLASS"
    Private Const FORMULATYPE As String = "FORMULATYPE"
    Private Const FORMULATIONBASE As String = "FORMULATIONBASE"
    Private Const FORMULASOURCE As String = "FORMULASOURCE"
    Private Const SPECIALREASON As String = "SPECIALRXREASON"
    Private Const UNITOFMEASURE As String = "UNITOFMEASURE"
    Private Const DOTMATIXMAILINGLABEL As String = "DOTMATIXMAILINGLABEL"
    Private Const LASERMAILINGLABEL As String = "LASERMAILINGLABEL"
    Private Const RSNRMVWLST As String = "RSNRMVWLST"
    Private Const HSHLDCHRSN As String = "HSHLDCHRSN"
    Private Const MONTH As String = "MONTH"
    ''' <summary>
    ''' Returned both for dcVendorListStatus (67) and for dcStatus (71). The rows are the same, but
    ''' GetList stamps items with the member passed in. VendorStatus or VendorStatusCodes therefore
    ''' give items marked 67, while WICStatus gives items marked 71.
    ''' </summary>
    Private Const STATUS As String = "STATUS"
    Private Const InventoryReturnReason As String = "INVRETURNRSN"
    Private Const EventType As String = "EVENTTYPE"
    Private Const OWNERTYPE As String = "OWNERTYPE"
    Private Const STORETYPE As String = "STORETYPE"
    Private Const TRAININGTYPE As String = "TRAININGTYPE"
    Private Const STAMPRETURNREASON As String = "STAMPRETURNREASON"
    Private Const SPECIALTRAININGTYPE As String = "SPECIALTRAININGTYPE"
    Private Const VNDCOMPBUYFISTATUS As String = "VNDCOMPBUYFISTATUS"
    Private Const SANCTIONTYPE As String = "SANCTIONTYPE"
    Private Const DENYLETRETURNREASON As String = "DENYLETRETURNREASON"
    Private Const DISQUALIFICATIONREASON As String = "DISQREASON"
    Private Const APPEALTYPE As String = "APPEALTYPE"
    Private Const FINALDISPOSITION As String = "FINALDISPOSITION"
    Private Const PROBATIONREASON As String = "PROBATIONREASON"
    Private Const MONITORVISITREASON As String = "MONITORVISITREASON"
    Private Const INVESTCODE As String = "INVESTCODE"
    Private Const FUNDPROGRAM As String = "FUNDPROGRAM"
    Private Const FUNDCLASS As String = "FUNDCLASS"
    Private Const FUNDSUBCLASS As String = "FUNDSUBCLASS"
    Private Const FUNDSTATUS As String = "FUNDSTATUS"
    Private Const FUNDTYPE As String = "FUNDTYPE"
    Private Const ACCOUNTTYPE As String = "ACCOUNTTYPE"
    Private Const NORMALBALANCE As String = "NORMALBALANCE"
    Private Const FINFISCALYRTYPE As String = "FINFISCALYRTYPE"
    Private Const ALTITUDE As String = "ALTITUDE"
    Private Const JOURNALTYPE As String = "JOURNALTYPE"
    Private Const VALUETYPE As String = "VALUETYPE"
    Private Const JOURNALSTATUS As String = "JOURNALSTATUS"
    Private Const RISKASSIGNMENTMETHOD As String = "RISKASSIGNMENTMETHOD"
    Private Const VoidReason As String = "VOIDREASON"
    Private Const APPUNDELIVEREDREASON As String = "APPUNDELIVEREDREASON"
    ''' <summary>
    ''' Read for dcVendorType (100) and its aliases VendorTypeCode and StoreTypes; the stored text
    ''' "INTERNALVNDRTYP" differs from the constant name.
    ''' </summary>
    Private Const VENDORTYPE As String = "INTERNALVNDRTYP"
    Private Const FDDISTRULE As String = "FDDISTRULE"
    Private Const CONTRACT As String = "CONTRACT"
    Private Const FORMULATIONFORMAT As String = "FORMULATIONFORMAT"
    Private Const DILINKAGE As String = "DILINKAGE"
    Private Const INTROJUICEAGES As String = "INTROJUICEAGES"
    Private Const INTROCEREALAGES As String = "INTROCEREALAGES"
    Private Const APPLICATIONAREACODE As String = "APPLICATIONAREACODE"
    Private Const SUPPLIERSTATUS As String = "SUPPLIERSTATUS"
    Private Const PC20XXDATABASE As String = "PC20XXDATABASE"
    Private Const EDITCHKRSN As String = "EDITCHKRSN"
    ''' <summary>
    ''' The key used for dcEditCheckReasons (110), whose number the aliases OVERRIDE_REASONS and
    ''' EBTOverrideReasonEditReissue share, so all three list the rows stored under "OVRRIDERSN".
    ''' </summary>
    Private Const OVRRIDERSN As String = "OVRRIDERSN"
    Private Const FEATUREGROUP As String = "FEATUREGROUP"
    Private Const INVPDCTSUBCLASSUSE As String = "INVPDCTSUBCLASSUSE"
    Private Const INVPDCTSUBCLASSTYPE As String = "INVPDCTSUBCLASSTYPE"
    Private Const INVITEMSTATUS As String = "INVITEMSTATUS"
    Private Const VNDTERMRSN As String = "VNDTERMRSN"
    Private Const REBATEACCOUNTTRANSACTION As String = "REBATEACCTTRANS"
    Private Const INVPDCTCLASS As String = "INVPDCTCLASS"
    Private Const INVPDCTSUBCLASS As String = "INVPDCTSUBCLASS"
    Private Const INVPDCTUOM As String = "INVPDCTUOM"
    Private Const INVPDCTPKG As String = "INVPDCTPKG"
    Private Const INVORDERCANCELRSN As String = "INVORDERCANCELRSN"
    Private Const INVORDERITEMSTATUS As String = "INVORDERITEMSTATUS"
    Private Const REJECTREASON As String = "REJECTREASON"
    Private Const VOUCHER_SEC_CODE As String = "VOUCHER_SEC_CODE"
    Private Const INVPDCTSTATUS As String = "INVPDCTSTATUS"
    Private Const RSNBANKREJ As String = "RSNBANKREJ"
    Private Const STATERESIDENCEELIG As String = "STATERESIDENCEELIG"
    Private Const UNITOFMEASUREDD As String = "UNITOFMEASUREDD"
    ''' <summary>
    ''' These three have no As clause. GetCategoryName hands each back through its String result, so
    ''' each reaches the filter as the same text as its literal.
    ''' </summary>
    Private Const EBTCARDSTATUS = "EBTCARDSTATUS"
    Private Const DenialReason = "DENIALREASON"
    Private Const CheckDenialReason = "CHECKDENIALREASON"
    Private Const PeerCounselorReferralReason As String = "PEERCOUNSELORREFER"
    Private Const StateDefinedAdjustedFactorValue As String = "ST_DFDADJFACTORVALUE"
    Private Const StateDefinedMedicaidIDLength As String = "ST_DFMEDICAIDIDLENG"
    Private Const SNAPACTION As String = "SNAPACTION"
    Private Const VNDPHONETYPE As String = "VNDPHONETYPE"
    Private Const FEDERALSACTION As String = "FEDERALSACTION"
    Private Const VENDORCOMPLIANCEBUYDONEBY As String = "VNDCOMPBUYDONEBY"
    Private Const EVENTCLOSINGTYPE As String = "EVENTCLOSINGTYPE"
    Private Const VNDSURVEYREJECTRSN As String = "VNDSURVEYREJECTRSN"
    Private Const VNDCOMPBUYFOODDISP As String = "VNDCOMPBUYFOODDISP"
    Private Const VNDREFERTOOTHERORG As String = "VNDREFERTOOTHERORG"
    Private Const VNDCORRECTIVEACTION As String = "VNDCORRECTIVEACTION"
    Private Const VENDORCLAIMREASON As String = "VNDCLAIMREASON"
    ''' <summary>
    ''' Mixed case like the group further down, so the category text compared in SetCategory's
    ''' filter is exactly "EBTJPMCatSubcatUOM" as written here.
    ''' </summary>
    Private Const EBTJPMCatSubcatUOM As String = "EBTJPMCatSubcatUOM"
    Private Const EbtNationalUpcBenefitUnits As String = "EBTNatUPCBenUnits"
    Private Const EbtNationalUpcPriceType As String = "EBTNatUPCPriceType"
    Private Const EbtNationalUpcStatus As String = "EBTNatUPCStatus"

    ''' <summary>
    ''' These keys are mixed case, unlike most above; they are written as they are stored and should
    ''' be kept that way.
    ''' </summary>
    Private Const ContactSalutation As String = "Salutation"
    Private Const ContactSuffix As String = "Suffix"
    Private Const ContactTableName As String = "ContactTableNames"
    Private Const ContactType As String = "ContactType"
    ''' <summary>
    ''' dcContactTitle (153) and its aliases Titles and pblkCareGiverTitles_Select read the rows
    ''' stored under "VndTitle", whose text differs from the constant name.
    ''' </summary>
    Private Const ContactTitle As String = "VndTitle"
    Private Const AddressTableName As String = "AddressTableNames"
    Private Const AddressType As String = "AddressType"
    Private Const VndDocumentType As String = "VndDocumentType"
    Private Const VndVltnRptCriterion As String = "VndVltnRptCriterion"
    ''' <summary>
    ''' Unlike the mixed-case keys around it, this one is written in upper case. dcVendorAlertType
    ''' (158) reads it, and no alias member in the enum points at that number.
    ''' </summary>
    Private Const VndAlertType As String = "VENDORALERTTYPE"
    Private Const EBTMARCalcMethod As String = "EBTMARCalcMethod"
    Private Const EventSubType As String = "EVENTSUBTYPE"
    Private Const EBTDailyFileNames As String = "EBTDailyFileNames"
    Private Const EBTBatchFileNames As String = "EBTBatchFileNames"
    Private Const SecurityQuestions As String = "SecurityQuestions"
    Private Const BankExceptionReason As String = "BNKEXCPTREASON"
    Private Const BankExceptionAction As String = "BNKEXCPTACTION"
    ''' <summary>
    ''' dcAuthRepRelationship (166) reads "RELATIONSHIP", and so do the aliases AuthRepRelationship,
    ''' Participant_Member_Relationship and Relationship. The alias AuthRepRelationship shares this
    ''' constant's name but lives inside the enum, so GetCategoryName's unqualified use means this
    ''' constant.
    ''' </summary>
    Private Const AuthRepRelationship As String = "RELATIONSHIP"
    Private Const InterviewAnswerType As String = "AnswerType"
    Private Const InterviewQuestionType As String = "QuestionType"
    Private Const InterviewType As String = "InterviewType"
    Private Const CAT_COUNSELOR_CONTACT_TYPE As String = "CounselorContactType"
    ''' <summary>
    ''' Public so callers can pass it straight to GetDescriptions; no enum member maps to this key.
    ''' </summary>
    Public Const CAT_NOTIFY_PROCESS As String = "NOTIFICATIONPROCESS"
    Private Const InitialContactType As String = "INITIALCONTACTTYPE"
    Private Const AnswerNextAction As String = "AnswerNextAction"
    Private Const DeliverySystemType As String = "DeliverySystemType"
    Private Const ProrationRule As String = "ProrationRule"
    ''' <summary>
    ''' Public for direct use with GetDescriptions, and also returned by GetCategoryName for
    ''' dcMeasurementSource, so both routes read the same rows.
    ''' </summary>
    Public Const MeasurementSource As String = "MEASUREMENTSOURCE"
    Private Const ResolveHighRisk As String = "ResolveHighRisk"
    ''' <summary>
    ''' Public so callers can pass it straight to GetDescriptions; no enum member maps to this key.
    ''' </summary>
    Public Const UseCodeRequired As String = "USECODEREQUIRED"
    Private Const BFITEMORDERCANCELRSN As String = "BFITEMORDERCANCELRSN"
    Private Const EVTLOGPROC As String = "EVTLOGPROC"
    Private Const CDCSUBSTATE As String = "CDCSUBSTATE"
    Private Const FlaggedCheckRpt As String = "FlaggedCheckRpt"
    Private Const MONITORRESOURCETYPE As String = "MONITORRESOURCETYPE"
    Private Const OverpricedChecksRpt As String = "OverpricedChecksRpt"
    Private Const PENDTERM As String = "PENDTERM"
    Private Const VOUCHERBATCHSTATUS As String = "VOUCHERBATCHSTATUS"
    Private Const CertSteps As String = "CertSteps"
    Private Const DOCUMENTS As String = "DOCUMENTS"
    Private Const FI_RISKFACTOR_ASSOCN As String = "FI_RISKFACTOR_ASSOCN"
    Private Const FoodItemDistribution As String = "FoodItemDistribution"
    Private Const HIGHAVGVENOVERPCT As String = "HIGHAVGVENOVERPCT"
    Private Const HIGHCOSTMINFOODITEMS As String = "HIGHCOSTMINFOODITEMS"
    Private Const HIGHCOSTVENOVERPCT As String = "HIGHCOSTVENOVERPCT"
    Private Const HIGHCOSTVENUNDERPCT As String = "HIGHCOSTVENUNDERPCT"
    Private Const INVTRANSACTIONTYPE As String = "INVTRANSACTIONTYPE"
    Private Const JPMBATCHTRANSTYPE As String = "JPMBATCHTRANSTYPE"
    Private Const JPMTRANSACTIONTYPE As String = "JPMTRANSACTIONTYPE"
    Private Const JPMTRANSCODE As String = "JPMTRANSCODE"
    Private Const VNDCOMPINVESTSTATUS As String = "VNDCOMPINVESTSTATUS"
    Private Const VNDRTRNRSN As String = "VNDRTRNRSN"
    Private Const ACCOUNTINGPDSTAT As String = "ACCOUNTINGPDSTAT"
    Private Const ADJUSTMENTMETHODIND As String = "ADJUSTMENTMETHODIND"
    Private Const AGENCYREQUIREDIND As String = "AGENCYREQUIREDIND"
    Private Const APPREASONINCOMPLETE As String = "APPREASONINCOMPLETE"
    Private Const CHECKSTOCKTYPE As String = "CHECKSTOCKTYPE"
    Private Const CLOSEDOUTIND As String = "CLOSEDOUTIND"
    Private Const CONTRACTBASIS As String = "CONTRACTBASIS"
    Private Const DEBITCREDITCD As String = "DEBITCREDITCD"
    Private Const FISTOCKSTS As String = "FISTOCKSTS"
    Private Const FMCHECKLINEDESCS As String = "FMCHECKLINEDESCS"
    Private Const FOODITEMPACKAGE As String = "FOODITEMPACKAGE"
    Private Const FOODITEMSIZE As String = "FOODITEMSIZE"
    Private Const FOODLISTFREQUENCY As String = "FOODLISTFREQUENCY"
    Private Const FRXLINKAGE As String = "FRXLINKAGE"
    Private Const IMMSOURCE As String = "IMMSOURCE"
    Private Const INTFORMULA As String = "INTFORMULA"
    Private Const INVCUSTOMERTYPE As String = "INVCUSTOMERTYPE"
    Private Const INVLOCATIONTYPE As String = "INVLOCATIONTYPE"
    Private Const INVORDERREQSTATUS As String = "INVORDERREQSTATUS"
    Private Const JOBINSTSTS As String = "JOBINSTSTS"
    Private Const KOSHERVALUE As String = "KOSHERVALUE"
    Private Const LISTVIEW As String = "LISTVIEW"
    Private Const MACHTYPE As String = "MACHTYPE"
    Private Const MANDATORYACCTIND As String = "MANDATORYACCTIND"
    Private Const PERMISSIONTYPE As String = "PERMISSIONTYPE"
    Private Const PKGDSTSIZE As String = "PKGDSTSIZE"
    Private Const POSTPERIODIND As String = "POSTPERIODIND"
    Private Const PRTJOBSTS As String = "PRTJOBSTS"
    Private Const PRTJOBTYPE As String = "PRTJOBTYPE"
    Private Const PRTQSTATUS As String = "PRTQSTATUS"
    Private Const QMGRERROR As String = "QMGRERROR"
    Private Const REPORTDESTINATION As String = "REPORTDESTINATION"
    Private Const REPRINTRSN As String = "REPRINTRSN"
    Private Const RSNNOTASSD As String = "RSNNOTASSD"
    Private Const SERVERTYPE As String = "SERVERTYPE"
    Private Const STCKORIGIN As String = "STCKORIGIN"
    Private Const STOCKRCVERROR As String = "STOCKRCVERROR"
    Private Const VOIDFISTOCKRSN As String = "VOIDFISTOCKRSN"
    Private Const WholesalerType As String = "WholesalerType"
    ''' <summary>
    ''' Returned for dcAplType (175), the highest number in DictionaryCategoryEnum, and so for the
    ''' alias APLType as well.
    ''' </summary>
    Private Const APLTYPE As String = "APLTYPE"

    'This enum is used to maintain order with what was used in the UserInterface delivery
    Public Enum DictionaryCategoryEnum
        ''' <summary>
        ''' Values are explicit, so the order of declaration does not matter, but a number must
        ''' never be changed or reused because GetList stamps every item with it. Every member also
        ''' needs a matching Case in GetCategoryName, otherwise GetList, IsValidItem and
        ''' GetListItemDescription throw "Unknown Category" for it.
        ''' </summary>
        dcGender = 0
        ''' <summary>
        ''' Maps to CAT_COUNSELOR_CONTACT_TYPE, the mixed-case "CounselorContactType".
        ''' BFContactTypes and PeerCounselorReferralContactType are aliases of this number and read
        ''' the same rows.
        ''' </summary>
        dcPeerCounselorContactType = 1
        dcProgram = 2
        dcGroupEducation = 3
        dcTermReason = 4
        dcContactMethod = 5
        dcNoteType = 6
        dcBFAmountCode = 7
        dcResidencyProof = 8
        dcChildIdProof = 9
        dcWomanIdProof = 10
        dcReasonNotPresent = 11
        dcHouseHoldSmoke = 12
        dcInfCondPP = 13
        dcBfStopReason = 14
        dcSmokeChange = 15
        dcTvVideoAmount = 16
        dcDisability = 17
        dcHowHeardWic = 18
        dcInsuranceType = 19
        dcTypeofMedicalHome = 20
        dcHardship = 21
        dcLanguage = 22
        dcMaritalStatus = 23
        dcEducationLevel = 24
        dcRegisterToVote = 25
        dcState = 26
        dcMultivitaminConsumption = 27
        dcIncomeProof = 28
        dcFoodStamps = 29
        dcTANF = 30
        dcMedicaid = 31
        dcFDPIR = 32
        dcOther = 33
        dcINCOMFREQD = 34
        dcINCOMFREQ = 35
        dcFeedMethod = 36
        dcInEligibilityReason = 37
        dcCorrespondenceLanguages = 38
        dcTribe = 39
        dcStateReferral = 40
        dcIncorrectReason = 41
        dcImmunizationStatus = 42
        dcIssuanceFrequency = 43
        dcFollowupFrequency = 44
        dcFollowupMethod = 45
        dcFollowupType = 46
        dcReasonBloodworkNotCollected = 47
        ''' <summary>
        ''' Reads the "NOTESUBJECT" key through the NoteSubject constant; csNoteSubjects and
        ''' Note_Subject equal 48 and land on the same branch.
        ''' </summary>
        dcNoteSubject = 48
        dcVaccineCoverageSummaryText = 49
        dcChildGoal = 50
        dcInfantGoal = 51
        dcWomanGoal = 52
        dcGoalResult = 53
        dcNutritionEducationMethod = 54
        dcNutritionEducationType = 55
        dcFormulaClass = 56
        dcFormulaType = 57
        dcFormulationBase = 58
        dcFormulaSource = 59
        dcSpecialRxReason = 60
        dcUnitOfMeasure = 61
        dcDotMatrixLabelType = 62
        dcLaserLabelType = 63
        dcRSNRMVWLST = 64
        dcHSHLDCHRSN = 65
        dcMONTH = 66
        dcVendorListStatus = 67
        dcInventoryReturnReason = 68
        dcEventType = 69
        dcOwnerType = 70
        dcStatus = 71
        dcStoreType = 72
        dcTrainingType = 73
        dcStampReturnReason = 74
        dcSpecialTrainingType = 75
        dcVendorReturnedComplianceBuyFIStatus = 76
        dcSanctionType = 77
        dcDenyLetReturnReason = 78
        dcDisqualificationReason = 79
        dcAppealType = 80
        dcFinalDisposition = 81
        dcProbation = 82
        dcMonitorVisitReason = 83
        dcInvestigationCode = 84
        dcFundProgram = 85
        dcFundClass = 86
        dcFundSubclass = 87
        dcFundStatus = 88
        dcFundType = 89
        dcAccountType = 90
        dcNormalBalance = 91
        dcFinFiscalYearType = 92
        dcAltitude = 93
        dcJournalType = 94
        dcValueType = 95
        dcJournalStatus = 96
        dcRiskAssignmentMethod = 97
        dcVoidReason = 98
        dcAppUndeliveredReason = 99
        dcVendorType = 100
        dcFoodDistributionRule = 101
        dcRebate = 102
        dcFormulationFormat = 103
        dcLinkageType = 104
        dcIntroduceJuice = 105
        dcIntroduceCereal = 106
        dcApplicationAreaCode = 107
        dcSupplierStatus = 108
        dcPC20XXDatabse = 109
        dcEditCheckReasons = 110
        dcFeatureGroup = 111
        dcSubClassUse = 112
        dcSubClassType = 113
        dcInventoryItemStatus = 114
        dcVendorTermReason = 115
        dcRebateAccountTransaction = 116
        ''' <summary>
        ''' Declared among the numbered members but given dcRebateAccountTransaction's value, so it
        ''' takes no number of its own and dcProductClass still gets 117 explicitly.
        ''' GetList(Rebate_Account_Transaction_Code) reads the "REBATEACCTTRANS" rows and stamps
        ''' them 116.
        ''' </summary>
        Rebate_Account_Transaction_Code = dcRebateAccountTransaction
        dcProductClass = 117
        dcProductSubClass = 118
        dcProductUnitOfMeasure = 119
        dcInventoryCancelReason = 120
        dcInventoryOrderItemStatus = 121
        dcInventoryProductPackaging = 122
        dcVoucherRejectionReason = 123
        dcVoucherSecCode = 124
        dcProductStatus = 125
        dcBankRejectionReason = 126
        dcStateResidenceEligibility = 127
        dcProductUnitOfMeasureDD = 128
        dcEBTStatus = 129
        dcDenialReason = 130
        dcCheckDenialReason = 131
        dcPeerCounselorReferralReason = 132
        dcStateDefinedAdjustedFactorValue = 133
        dcStateDefinedMedicaidIDLength = 134
        ''' <summary>
        ''' These four take 142 to 145 while being declared ahead of 135 to 141. The highest number
        ''' in use is 175, so a new member should take 176 or later rather than following the
        ''' position it is written at.
        ''' </summary>
        dcEBTJPMCatSubcatUOM = 142
        dcEbtNationalUpcBenefitUnits = 143
        dcEbtNationalUpcPriceType = 144
        dcEbtNationalUpcStatus = 145
        dcSnapAction = 135
        dcVendorPhoneType = 136
        dcFederalSanction = 137
        dcVendorComplianceBuyDoneBy = 138
        dcVendorEventClosingType = 139
        dcVendorSurveyRejectReason = 140
        dcVendorComplianceBuyFoodDisposition = 141
        dcVendorComplianceStatusOrganizationReferral = 146
        dcVendorComplianceViolationCorrectiveAction = 147
        dcVendorClaimReason = 148
        ''' <summary>
        ''' dcSalutation through dcAddressType (149 to 155) read the mixed-case keys such as
        ''' "Salutation", "Suffix" and "ContactTableNames". The aliases Salutation, Salutations and
        ''' pblkSalutations_Select all reach 149.
        ''' </summary>
        dcSalutation = 149
        dcSuffix = 150
        dcContactTableName = 151
        dcContactType = 152
        dcContactTitle = 153
        dcAddressTableName = 154
        dcAddressType = 155
        dcVendorDocumentType = 156
        dcVendorViolationReportCriterion = 157
        dcVendorAlertType = 158
        dcEBTMARCalcMethod = 159
        dcEventSubType = 160
        dcBankExceptionReason = 161
        dcBankExceptionAction = 162
        dcEBTDailyFileNames = 163
        dcEBTBatchFileNames = 164
        dcSecurityQuestions = 165
        dcAuthRepRelationship = 166
        dcInterviewType = 167
        dcInterviewQuestionType = 168
        dcInterviewAnswerType = 169
        dcInitialContactType = 170
        dcAnswerNextAction = 171
        dcDeliverySystemType = 172
        dcProrationRule = 173
        dcMeasurementSource = 174
        dcAplType = 175
        ''' <summary>
        ''' From here on every member is an alias that reuses a number declared above, so it needs
        ''' no Case of its own: Select Case compares values, and UnitOfMeasure (61) lands on the
        ''' dcUnitOfMeasure branch. Because several names share one value, ToString on such a value
        ''' may give any of those names, so compare enum values rather than their names.
        ''' </summary>
        UnitOfMeasure = dcUnitOfMeasure
        EBTPANNumberStatus = dcEBTStatus
        csNoteSubjects = dcNoteSubject
        csHealthNoteTypes = dcNoteType
        csApplicationArea = dcApplicationAreaCode
        BloodWorkExcp = dcReasonBloodworkNotCollected
        WICStatus = dcStatus
        FoodInstrumentBankExceptionReason = dcBankExceptionReason
        ''' <summary>
        ''' Month, Months, MonthsOfYear, CalendarMonth and the other aliases set to dcMONTH all
        ''' equal 66, so each of them lists the rows stored under "MONTH".
        ''' </summary>
        Month = dcMONTH
        Months = dcMONTH
        MonthsOfYear = dcMONTH
        CalendarMonth = dcMONTH
        ''' <summary>
        ''' This is DictionaryCategoryEnum.State, value 26, which is distinct from the class
        ''' constant STATE holding "STATE"; outside the enum it must be written qualified.
        ''' </summary>
        State = dcState
        States = dcState
        Titles = dcContactTitle
        Salutations = dcSalutation
        Suffixes = dcSuffix
        ContactTypes = dcContactType
        ApplicationArea = dcApplicationAreaCode
        Application_Area = dcApplicationAreaCode
        Note_Subject = dcNoteSubject
        Goal_Infant = dcInfantGoal
        Goal_Child = dcChildGoal
        Goal_PreGnmt = dcWomanGoal
        Goal_Result_Code = dcGoalResult
        ProofOfIncome = dcIncomeProof
        IncomeVerificationType = dcIncomeProof
        BankingExceptionReason = dcBankExceptionReason
        ExceptionReason = dcBankExceptionReason
        AcceptedBankExceptions = dcBankExceptionReason
        ExceptionAction = dcBankExceptionAction
        wic_participant_initial_contact_type_xlat_table = dcInitialContactType
        IssuanceFrequency = dcIssuanceFrequency
        FollowupFrequency = dcFollowupFrequency
        FollowupMethod = dcFollowupMethod
        MonthName = dcMONTH
        ApptMonth = dcMONTH
        Language = dcLanguage
        Gender = dcGender
        FoodInstrumentFrequency = dcIssuanceFrequency
        FormulaProvider = dcFormulaSource
        Formulation = dcFormulationBase
        OVERRIDE_REASONS = dcEditCheckReasons
        EBTOverrideReasonEditReissue = dcEditCheckReasons
        ReasonCodes = dcSpecialRxReason
        SpecReason = dcSpecialRxReason
        SpecialFoodPrescriptionReasons = dcSpecialRxReason
        VoidBenefit = dcVoidReason
        VoidReasons = dcVoidReason
        ACTION_TYPES = dcMONTH
        ADJUNCTIVEPROOF_FDPIR = dcFDPIR
        ADJUNCTIVEPROOF_FOODSTAMP = dcFoodStamps
        ADJUNCTIVEPROOF_MEDICAID = dcMedicaid
        ADJUNCTIVEPROOF_OTHER = dcOther
        ADJUNCTIVEPROOF_TANF_MFIP_WTAP_MSA = dcTANF
        AMOUNT_OF_BREASTFEEDING = dcBFAmountCode
        AddressChangeReason = dcHSHLDCHRSN
        AgencyHouseholdHardship = dcHardship
        AnthropIncorrectReason = dcIncorrectReason
        AnthropMeasurementSourceType = dcMeasurementSource
        AuthRepRelationship = dcAuthRepRelationship
        BFAmountDuringPregnancy = dcBFAmountCode
        BfCondition = dcBFAmountCode
        BreastFeedingAmounts = dcBFAmountCode
        BreastFeedingStoppedReasons = dcBfStopReason
        BreastPumpBrandType = dcSubClassType
        BreastPumpSetType = dcSubClassUse
        BreastfeedAmounts = dcBFAmountCode
        BreastfeedReasonStopped = dcBfStopReason
        CHIP = dcOther
        CONTINUING_ELIGIBILITY = dcOther
        CertificationIneligibilityReason = dcInEligibilityReason
        CertificationTerminationReason = dcTermReason
        ChangeInSmoking = dcSmokeChange
        ChangeReason = dcHSHLDCHRSN
        ChildGoal = dcChildGoal
        Child_Goal = dcChildGoal
        ''' <summary>
        ''' This alias equals dcNutritionEducationType (55), so GetList(ContactType) reads the
        ''' "NETYPE" rows. It is not tied to dcContactType (152), which reads the stored
        ''' "ContactType" key; ContactTypes is the alias that reaches 152.
        ''' </summary>
        ContactType = dcNutritionEducationType
        Correspondence_Preference = dcCorrespondenceLanguages
        CountyState = dcState
        DocumentLanguage = dcCorrespondenceLanguages
        EducationContactType = dcNutritionEducationType
        EducationLevel = dcEducationLevel
        Education_Level = dcEducationLevel
        EducationalLevel = dcEducationLevel
        ''' <summary>
        ''' FREQUENCY and INCOMEFREQUENCY both equal dcINCOMFREQ (35) and read "INCOMFREQ".
        ''' dcINCOMFREQD (34) is a separate member reading "INCOMFREQD", and no alias here points at
        ''' it.
        ''' </summary>
        FREQUENCY = dcINCOMFREQ
        FoodInstrumentLearnedOfWicBy = dcHowHeardWic
        Frequencies = dcIssuanceFrequency
        FunctionTypes = dcStateDefinedMedicaidIDLength
        Genders = dcGender
        GeneralReasonNotPresentcode = dcReasonNotPresent
        GetNextAction = dcAnswerNextAction
        GoalResult = dcGoalResult
        HealthStatus = dcInfCondPP
        IDReasonChange = dcHSHLDCHRSN
        INCOMEFREQUENCY = dcINCOMFREQ
        INCOME_PROOF_TYPE = dcIncomeProof
        IdentificationProofOthercode = dcWomanIdProof
        IdentificationProofcode = dcChildIdProof
        ImmunizationStatus = dcImmunizationStatus
        IncomeProofCategory = dcIncomeProof
        IneligibleReason = dcInEligibilityReason
        InfantGoal = dcInfantGoal
        Infant_Goal = dcInfantGoal
        InsuranceType = dcInsuranceType
        InsuranceTypeOfPolicyHeld = dcInsuranceType
        InvestigationCode = dcInvestigationCode
        MaritalStatus = dcMaritalStatus
        Mother_Goal = dcWomanGoal
        MultiVitaminConsumption = dcMultivitaminConsumption
        NutritionEducationContactType = dcNutritionEducationType
        PLANNED_FEEDING_METHODS = dcFeedMethod
        ParticipantHasDisability = dcDisability
        Participant_Member_Relationship = dcAuthRepRelationship
        PeerCounselorReferralContactType = dcPeerCounselorContactType
        PlannedFeedingMethod = dcFeedMethod
        PostpartumVisitStatus = dcInfCondPP
        ProgramGoal = dcWomanGoal
        REASONABLE_EVIDENCE_FOR_MEDICAID = dcMedicaid
        REASONABLE_EVIDENCE_FOR_SSI_TANF_OR_FDPIR = dcTANF
        ReasBloodwrkNotCllcked = dcReasonBloodworkNotCollected
        RegisterToVote = dcRegisterToVote
        RegisteredToVote = dcRegisterToVote
        Relationship = dcAuthRepRelationship
        ReportSummaryText = dcVaccineCoverageSummaryText
        ResidenceProof = dcResidencyProof
        RiskAssessmentBreastfeedingAmount = dcBFAmountCode
        STOP_BF_REASONS = dcBfStopReason
        SmokingChangeType = dcSmokeChange
        SmokingEnvironmentType = dcHouseHoldSmoke
        TopicDiscussed = dcPeerCounselorReferralReason
        TvVideoViewingType = dcTvVideoAmount
        TypeOfMedicalHome = dcTypeofMedicalHome
        VERY_LOW_INCOME_HEALTH_CARE_ASSISTANCE_FOR_MEMBERS_PROOF_CODES = dcIncomeProof
        WaitingListRemovalReason = dcRSNRMVWLST
        WicWindowsIDSysDictTribe = dcTribe
        Y_N_U = dcRegisterToVote
        ParticipationMonth = dcMONTH
        BFContactTypes = dcPeerCounselorContactType
        BreastpumpDisposition = dcInventoryItemStatus
        InventoryDisposition = dcInventoryItemStatus
        CommonUOM = dcProductUnitOfMeasure
        ProductUOM = dcProductUnitOfMeasure
        ProductUnitOfMeasure = dcProductUnitOfMeasure
        NutritionServicesOrderItemStatus = dcInventoryOrderItemStatus
        NutritionServicesPackaging = dcInventoryProductPackaging
        Packaging = dcInventoryProductPackaging
        ProductClass = dcProductClass
        ProductSubClass = dcProductSubClass
        ProductSubClassType = dcSubClassType
        ProductSubClassUse = dcSubClassUse
        ProductClassType = dcSubClassUse
        ProductStatus = dcProductStatus
        ReasonCategory = dcInventoryCancelReason
        ReasonReturned = dcInventoryReturnReason
        StateCode = dcState
        WicEquivalentUOM = dcUnitOfMeasure
        ActivityTypes = dcEventType
        AuthorizationStepEvents = dcEventType
        DocumentType = dcEventType
        EventActivityType = dcEventType
        EventTypeDescriptions = dcEventType
        OccurenceType = dcEventType
        OccurenceTypeCode = dcEventType
        ''' <summary>
        ''' This alias and the others set to dcEventType (69), such as VisitType, FormLetterTypes,
        ''' VendorEventType and ActivityTypes, all list the "EVENTTYPE" rows. VisitTypeEnum and
        ''' FormLetterTypesEnum below name codes within that list.
        ''' </summary>
        Vendor = dcEventType
        VendorEventLogTypes = dcEventType
        VendorEventType = dcEventType
        VendorEventTypes = dcEventType
        VisitType = dcEventType
        SCREEN_TITLES = dcEventType
        FormLetterTypes = dcEventType
        ''' <summary>
        ''' AddressType (155) reads the stored "AddressType" key, and DictionaryCategoryAddressType
        ''' and pblkAddressTypes_Select share that number.
        ''' </summary>
        AddressType = dcAddressType
        pblkAddressTypes_Select = dcAddressType
        AppealTypes = dcAppealType
        CategoryVendorReasonReturned = dcDenyLetReturnReason
        CompBuyFoodDisposition = dcVendorComplianceBuyFoodDisposition
        ComplianceBuyOutsideInvestigator = dcVendorComplianceBuyDoneBy
        DenialReason = dcDenialReason
        DisqualificationReasonsDictionaryCategory = dcDisqualificationReason
        DocumentImageImageType = dcVendorDocumentType
        VendorDocumentImageTypes = dcVendorDocumentType
        EventSubType = dcEventSubType
        FINALDISPOSITION = dcFinalDisposition
        FeatureType = dcFeatureGroup
        LabelType = dcLaserLabelType
        MonitoringReasonsForVisit = dcMonitorVisitReason
        MonthList = dcMONTH
        ProbationReason = dcProbation
        ReasonForReturnedApplication = dcAppUndeliveredReason
        ReplaceStampReason = dcStampReturnReason
        RetnComplianceBuyCheckStatus = dcVendorReturnedComplianceBuyFIStatus
        Salutation = dcSalutation
        pblkSalutations_Select = dcSalutation
        SanctionType = dcSanctionType
        SearchCriterion = dcVendorViolationReportCriterion
        SecurityQuestion = dcSecurityQuestions
        SessionType = dcSpecialTrainingType
        TelephoneCallType = dcVendorPhoneType
        VendorCorrectiveActionTypes = dcVendorComplianceViolationCorrectiveAction
        VendorSnapActions = dcSnapAction
        VendorStatus = dcVendorListStatus
        VendorTerminationReasonCodes = dcVendorTermReason
        clmRsn = dcVendorClaimReason
        pblkCareGiverTitles_Select = dcContactTitle
        IssuanceState = dcStateResidenceEligibility
        MemberGender = dcGender
        IdentificationInfant = dcChildIdProof
        IdentificationAdult = dcWomanIdProof
        IncomeVerification = dcIncomeProof
        FoodStampID = dcFoodStamps
        TANF = dcTANF
        MEDICAID = dcMedicaid
        FDPIR = dcFDPIR
        OTHER = dcOther
        CaseIneligibilityReason = dcInEligibilityReason
        ApplicantLanguagePreference = dcLanguage
        GroupClassLanguage = dcLanguage
        ClassLanguage = dcLanguage
        LanguageCodes = dcLanguage
        Months_ascending = dcMONTH
        MonthValues = dcMONTH
        AvailabilityDay = dcMONTH
        ReservationCreationInterval = dcMONTH
        ACTION_DATE = dcEventType
        OpeningClosureType = dcEventType
        OpeningProgramClosureType = dcVendorEventClosingType
        MARCalculationMethod = dcEBTMARCalcMethod
        EBTMARCalculationMthd = dcEBTMARCalcMethod
        TrainingType = dcTrainingType
        VoucherRedemptionSecurity = dcVoucherSecCode
        VendorState = dcVendorListStatus
        VendorStatusCodes = dcVendorListStatus
        JournalGroup = dcJournalType
        JournalStatus = dcJournalStatus
        ValueType = dcValueType
        ValueTypes = dcValueType
        RebateSupplierStatus = dcSupplierStatus
        ''' <summary>
        ''' FUND01 to FUND05 reach the five fund categories through their dc members. FUND01 is
        ''' dcFundStatus (88), so GetList(FUND01) reads "FUNDSTATUS", and FUND05 is dcFundType (89),
        ''' which reads "FUNDTYPE". The FinanceStatus to FinanceSubclass aliases further down point
        ''' at the same numbers.
        ''' </summary>
        FUND01 = dcFundStatus
        FUND02 = dcFundProgram
        FUND03 = dcFundClass
        FUND04 = dcFundSubclass
        FUND05 = dcFundType
        SELECTED00 = dcMONTH
        JournalType = dcJournalType
        FinancialAccountType = dcAccountType
        NormalAccountBalances = dcNormalBalance
        UOM = dcProductUnitOfMeasure
        ProductSizeUOM = dcProductUnitOfMeasure
        UOMCode = dcProductUnitOfMeasure
        FinanceFundType = dcFundType
        FinanceStatus = dcFundStatus
        FinanceProgram = dcFundProgram
        FinancePurpose = dcFundClass
        FinanceSubclass = dcFundSubclass
        FinanceMonths = dcMONTH
        FinanceFiscalYear = dcFinFiscalYearType
        DemographicState = dcState
        ParticipantIdentificationProofInfantChild = dcChildIdProof
        ParticipantIdentificationProofAdult = dcWomanIdProof
        ParticipantResidencyProof = dcResidencyProof
        ParticipantIncomeciteria = dcIncomeProof
        ParticipantIncome = dcFoodStamps
        HomelessVerifiedDays = dcTANF
        ParticipantCategoricalProof = dcMedicaid
        ParticipantEligibilityProof = dcFDPIR
        ParticipantAdjunctiveProof = dcOther
        Sex_Types = dcGender
        GenderCode = dcGender
        ParticipantIssuanceFrequency = dcIssuanceFrequency
        TerminationReason = dcTermReason
        TerminationReasons = dcTermReason
        PreferredLanguage = dcLanguage
        BloodlevelExcReason = dcReasonBloodworkNotCollected
        EBTJPMCatSubcatUOM = dcEBTJPMCatSubcatUOM
        LegalMunicipalityAltitude = dcAltitude
        Altitude = dcAltitude
        EducationTopicType = dcNutritionEducationType
        EducationMethodType = dcNutritionEducationMethod
        DistributionRule = dcFoodDistributionRule
        RebateContract = dcRebate
        ProrationRuleCentsWeight = dcProrationRule
        BreastfeedingAmount = dcBFAmountCode
        VendorTypeCode = dcVendorType
        ''' <summary>
        ''' StoreTypes takes dcVendorType (100) and so reads "INTERNALVNDRTYP", not the "STORETYPE"
        ''' rows that dcStoreType (72) reads.
        ''' </summary>
        StoreTypes = dcVendorType
        EBTMARCalculationMethod = dcEBTMARCalcMethod
        ''' <summary>
        ''' EBTBenefitUnit, EBTPriceType, EBTProductStatus and DairyProductStatus equal the national
        ''' UPC members 143 to 145. Their keys are the mixed-case EbtNationalUpc constants.
        ''' </summary>
        EBTBenefitUnit = dcEbtNationalUpcBenefitUnits
        EBTPriceType = dcEbtNationalUpcPriceType
        EBTProductStatus = dcEbtNationalUpcStatus
        DairyProductStatus = dcEbtNationalUpcStatus
        APLType = dcAplType
        AssignmentMethod = dcRiskAssignmentMethod
        DictionaryCategoryAddressType = dcAddressType
        MonthCode = dcMONTH
        VendorAdministration = dcEventType
        VendorOwnerShipStructures = dcOwnerType
        VendorStatusTypes = dcVendorListStatus
        VendorStatuses = dcVendorListStatus
        BreastfeedingDuration = dcBFAmountCode
        TermReason = dcTermReason
        FoodInstrumentVoidReason = dcVoidReason
        MiscellaneousContactType = dcNutritionEducationType
        EBTCardStatus = dcEBTStatus
        YesNoDeclinedToAnswer = dcRegisterToVote
        CorrespondencePreference = dcCorrespondenceLanguages
        IssueFrequency = dcIssuanceFrequency
        HouseholdIncomeVerification = dcIncomeProof
        FrequenciesIssuance = dcIssuanceFrequency
        BatchProcessFiles = dcEBTBatchFileNames
        BatchFiles = dcEBTDailyFileNames
        ''' <summary>
        ''' The last alias. Since aliases reuse numbers, adding one never shifts another member's
        ''' value, but it must point at a dc member that already has a Case in GetCategoryName.
        ''' </summary>
        FeatureGroupType = dcFeatureGroup
    End Enum

    ''' <summary>Event type codes (dcEventType) of vendor visits.</summary>
    Public Enum VisitTypeEnum
        ''' <summary>
        ''' The enum holds a number while GetList items carry ExternalID as text, so comparing the
        ''' two needs a conversion; CStr(VisitTypeEnum.MonitorVisit) gives "11".
        ''' </summary>
        MonitorVisit = 11
    End Enum

    ''' <summary>Event type codes (dcEventType) of form letters.</summary>
    Public Enum FormLetterTypesEnum
        ''' <summary>
        ''' Like VisitTypeEnum, this names a single event type code. IsValidItem(dcEventType,
        ''' CStr(FormLetterTypesEnum.RegularFormLetter)) checks "12" against the cached rows.
        ''' </summary>
        RegularFormLetter = 12
    End Enum

    ''' <summary>
    ''' Nothing until the ReferenceDictionary getter first runs; after that it holds the one view
    ''' that every lookup in this class filters and reads.
    ''' </summary>
    Private Shared m_ReferenceDictionary As DataView
    ''' <summary>
    ''' Shared and ReadOnly, so callers cannot replace the view and every access returns the same
    ''' instance. That is what lets SetCategory's filter be seen by the enumeration that follows it.
    ''' </summary>
    Private Shared ReadOnly Property ReferenceDictionary() As DataView
        Get
            ' The view is loaded on first use and then kept in a Shared field for the life of the
            ' process, so rows added or changed in the local cache afterwards are not seen here.
            ' Every lookup shares this one instance, which is why SetCategory changes its filter
            ' instead of working on a copy.
            If m_ReferenceDictionary Is Nothing Then
                ' The LocalReferenceData object is created only for this load and is not kept;
                ' only the view it returns stays in the field.
                Dim local As New LocalReferenceData
                m_ReferenceDictionary = local.GetDataView(TableEnum.ReferenceDictionary, False, True)
            End If
            Return m_ReferenceDictionary
        End Get
    End Property

    ''' <summary>
    ''' Converts an enum value into the CATEGORY text stored in the cache. It is the only path from
    ''' a DictionaryCategoryEnum to SetCategory, so GetList, IsValidItem and GetListItemDescription
    ''' all depend on it, while GetDescriptions bypasses it. Example: GetList(Gender) passes 0,
    ''' which matches the dcGender case and returns "GENDER".
    ''' </summary>
    Private Shared Function GetCategoryName(ByVal cat As DictionaryCategoryEnum) As String
        ' Several members read the same stored key and so return the same rows: dcContactMethod,
        ' dcFollowupMethod and dcNutritionEducationMethod all map to "NEMETHOD"; dcFollowupType
        ' and dcNutritionEducationType both map to "NETYPE"; dcVendorListStatus and dcStatus both
        ' map to STATUS. Each of those goes through its own constant, so changing one constant
        ' moves only that member.
        Select Case cat
            Case DictionaryCategoryEnum.dcGender
                Return GENDER
            Case DictionaryCategoryEnum.dcPeerCounselorContactType
                Return CAT_COUNSELOR_CONTACT_TYPE
            Case DictionaryCategoryEnum.dcProgram
                Return PROGRAM
            Case DictionaryCategoryEnum.dcGroupEducation
                Return GROUPEDU
            Case DictionaryCategoryEnum.dcTermReason
                Return TERMREASON
            Case DictionaryCategoryEnum.dcContactMethod
                Return CONTACTMETHOD
            Case DictionaryCategoryEnum.dcNoteType
                Return NOTETYPE
            Case DictionaryCategoryEnum.dcBFAmountCode
                Return BFAMOUNTCODE
            Case DictionaryCategoryEnum.dcResidencyProof
                Return RESIDENCYPROOF
            Case DictionaryCategoryEnum.dcChildIdProof
                Return CHILDIDPROOF
            Case DictionaryCategoryEnum.dcWomanIdProof
                Return WOMANIDPROOF
            Case DictionaryCategoryEnum.dcReasonNotPresent
                Return REASONNOTPRESENT
            Case DictionaryCategoryEnum.dcHouseHoldSmoke
                Return HOUSEHOLDSMOKE
            Case DictionaryCategoryEnum.dcInfCondPP
                Return INFCONDPP
            Case DictionaryCategoryEnum.dcBfStopReason
                Return BFStopReason
            Case DictionaryCategoryEnum.dcSmokeChange
                Return SMOKECHANGE
            Case DictionaryCategoryEnum.dcTvVideoAmount
                Return TVVIDEOAMOUNT
            Case DictionaryCategoryEnum.dcHowHeardWic
                Return HOWHEARD
            Case DictionaryCategoryEnum.dcDisability
                Return DISABILITY
            Case DictionaryCategoryEnum.dcInsuranceType
                Return INSURANCETYPE
            Case DictionaryCategoryEnum.dcTypeofMedicalHome
                Return TYPEMEDICALHOME
            Case DictionaryCategoryEnum.dcHardship
                Return HARDSHIP
            Case DictionaryCategoryEnum.dcLanguage
                Return LANGUAGE
            Case DictionaryCategoryEnum.dcMaritalStatus
                Return MARITALSTATUS
            Case DictionaryCategoryEnum.dcEducationLevel
                Return EDUCATIONLEVEL
            Case DictionaryCategoryEnum.dcRegisterToVote
                Return REGISTERTOVOTE
            Case DictionaryCategoryEnum.dcState
                ' Refers to the class constant STATE, not DictionaryCategoryEnum.State. The
                ' aliases States, CountyState, StateCode and DemographicState all arrive at this
                ' branch because they equal 26.
                Return STATE
            Case DictionaryCategoryEnum.dcMultivitaminConsumption
                Return MULTIVITAMINCONSUMPTION
            Case DictionaryCategoryEnum.dcIncomeProof
                Return INCOMEPROOF
            Case DictionaryCategoryEnum.dcFoodStamps
                Return FOODSTAMPS
            Case DictionaryCategoryEnum.dcTANF
                Return TANF
            Case DictionaryCategoryEnum.dcMedicaid
                Return MEDICAID
            Case DictionaryCategoryEnum.dcFDPIR
                Return FDPIR
            Case DictionaryCategoryEnum.dcOther
                Return OTHER
            Case DictionaryCategoryEnum.dcINCOMFREQD
                Return INCOMFREQD
            Case DictionaryCategoryEnum.dcINCOMFREQ
                Return INCOMFREQ
            Case DictionaryCategoryEnum.dcFeedMethod
                Return FEEDMETHOD
            Case DictionaryCategoryEnum.dcInEligibilityReason
                Return INELIGIBILITYREASON
            Case DictionaryCategoryEnum.dcCorrespondenceLanguages
                Return CORRESPONDENCLANGUAGES
            Case DictionaryCategoryEnum.dcTribe
                Return TRIBE
            Case DictionaryCategoryEnum.dcStateReferral
                Return STATEREFERRAL
            ' dcIncorrectReason reads the INACCMEASR category.
            Case DictionaryCategoryEnum.dcIncorrectReason
                Return INACCMEASR
            Case DictionaryCategoryEnum.dcImmunizationStatus
                Return IMMUNIZATIONSTATUS
            Case DictionaryCategoryEnum.dcIssuanceFrequency
                Return ISSUANCEFREQUENCY
            Case DictionaryCategoryEnum.dcFollowupFrequency
                Return FOLLOWUPFREQUENCY
            Case DictionaryCategoryEnum.dcFollowupMethod
                ' FOLLOWUPMETHOD holds "NEMETHOD" too, so FollowupMethod (45) returns the same
                ' rows as dcContactMethod and dcNutritionEducationMethod, while GetList stamps its
                ' items 45.
                Return FOLLOWUPMETHOD
            Case DictionaryCategoryEnum.dcFollowupType
                Return FOLLOWUPTYPE
            Case DictionaryCategoryEnum.dcReasonBloodworkNotCollected
                Return BLDWRKEXCP
            Case DictionaryCategoryEnum.dcVaccineCoverageSummaryText
                Return VACCINECOVERAGETEXT
            Case DictionaryCategoryEnum.dcChildGoal
                Return CHILDGOAL
            Case DictionaryCategoryEnum.dcInfantGoal
                Return INFANTGOAL
            Case DictionaryCategoryEnum.dcWomanGoal
                Return WOMANGOAL
            Case DictionaryCategoryEnum.dcGoalResult
                Return GOALRESULT
            Case DictionaryCategoryEnum.dcNutritionEducationMethod
                Return NEMETHOD
            Case DictionaryCategoryEnum.dcNutritionEducationType
                Return NETYPE
            Case DictionaryCategoryEnum.dcFormulaClass
                Return FORMULACLASS
            Case DictionaryCategoryEnum.dcFormulaType
                Return FORMULATYPE
            Case DictionaryCategoryEnum.dcFormulationBase
                Return FORMULATIONBASE
            Case DictionaryCategoryEnum.dcFormulaSource
                Return FORMULASOURCE
            Case DictionaryCategoryEnum.dcSpecialRxReason
                Return SPECIALREASON
            Case DictionaryCategoryEnum.dcUnitOfMeasure
                Return UNITOFMEASURE
            Case DictionaryCategoryEnum.dcDotMatrixLabelType
                Return DOTMATIXMAILINGLABEL
            Case DictionaryCategoryEnum.dcLaserLabelType
                Return LASERMAILINGLABEL
            Case DictionaryCategoryEnum.dcRSNRMVWLST
                Return RSNRMVWLST
            Case DictionaryCategoryEnum.dcHSHLDCHRSN
                Return HSHLDCHRSN
            Case DictionaryCategoryEnum.dcMONTH
                Return MONTH
            ' Shares STATUS with dcStatus below, so both members return the same rows.
            Case DictionaryCategoryEnum.dcVendorListStatus
                Return STATUS
            Case DictionaryCategoryEnum.dcInventoryReturnReason
                Return InventoryReturnReason
            Case DictionaryCategoryEnum.dcEventType
                Return EventType
            Case DictionaryCategoryEnum.dcOwnerType
                Return OWNERTYPE
            Case DictionaryCategoryEnum.dcStatus
                Return STATUS
            Case DictionaryCategoryEnum.dcStoreType
                Return STORETYPE
            Case DictionaryCategoryEnum.dcTrainingType
                Return TRAININGTYPE
            Case DictionaryCategoryEnum.dcStampReturnReason
                Return STAMPRETURNREASON
            Case DictionaryCategoryEnum.dcSpecialTrainingType
                Return SPECIALTRAININGTYPE
            Case DictionaryCategoryEnum.dcVendorReturnedComplianceBuyFIStatus
                Return VNDCOMPBUYFISTATUS
            Case DictionaryCategoryEnum.dcSanctionType
                Return SANCTIONTYPE
            Case DictionaryCategoryEnum.dcDenyLetReturnReason
                Return DENYLETRETURNREASON
            Case DictionaryCategoryEnum.dcDisqualificationReason
                Return DISQUALIFICATIONREASON
            Case DictionaryCategoryEnum.dcAppealType
                Return APPEALTYPE
            Case DictionaryCategoryEnum.dcFinalDisposition
                Return FINALDISPOSITION
            Case DictionaryCategoryEnum.dcProbation
                Return PROBATIONREASON
            Case DictionaryCategoryEnum.dcMonitorVisitReason
                Return MONITORVISITREASON
            Case DictionaryCategoryEnum.dcInvestigationCode
                Return INVESTCODE
            Case DictionaryCategoryEnum.dcFundProgram
                Return FUNDPROGRAM
            Case DictionaryCategoryEnum.dcFundClass
                Return FUNDCLASS
            Case DictionaryCategoryEnum.dcFundSubclass
                Return FUNDSUBCLASS
            Case DictionaryCategoryEnum.dcFundStatus
                Return FUNDSTATUS
            Case DictionaryCategoryEnum.dcFundType
                Return FUNDTYPE
            Case DictionaryCategoryEnum.dcAccountType
                Return ACCOUNTTYPE
            Case DictionaryCategoryEnum.dcNormalBalance
                Return NORMALBALANCE
            Case DictionaryCategoryEnum.dcFinFiscalYearType
                Return FINFISCALYRTYPE
            Case DictionaryCategoryEnum.dcAltitude
                Return ALTITUDE
            Case DictionaryCategoryEnum.dcJournalType
                Return JOURNALTYPE
            Case DictionaryCategoryEnum.dcValueType
                Return VALUETYPE
            Case DictionaryCategoryEnum.dcJournalStatus
                Return JOURNALSTATUS
            Case DictionaryCategoryEnum.dcRiskAssignmentMethod
                Return RISKASSIGNMENTMETHOD
            Case DictionaryCategoryEnum.dcVoidReason
                Return VoidReason
            Case DictionaryCategoryEnum.dcAppUndeliveredReason
                Return APPUNDELIVEREDREASON
            Case DictionaryCategoryEnum.dcVendorType
                Return VENDORTYPE
            Case DictionaryCategoryEnum.dcFoodDistributionRule
                Return FDDISTRULE
            ' dcRebate reads the CONTRACT category.
            Case DictionaryCategoryEnum.dcRebate
                Return CONTRACT
            Case DictionaryCategoryEnum.dcFormulationFormat
                Return FORMULATIONFORMAT
            Case DictionaryCategoryEnum.dcLinkageType
                Return DILINKAGE
            Case DictionaryCategoryEnum.dcIntroduceJuice
                Return INTROJUICEAGES
            Case DictionaryCategoryEnum.dcIntroduceCereal
                Return INTROCEREALAGES
            Case DictionaryCategoryEnum.dcApplicationAreaCode
                Return APPLICATIONAREACODE
            Case DictionaryCategoryEnum.dcSupplierStatus
                Return SUPPLIERSTATUS
            Case DictionaryCategoryEnum.dcPC20XXDatabse
                Return PC20XXDATABASE
            ' The key for this member is OVRRIDERSN; the EDITCHKRSN constant is not returned by
            ' any Case.
            Case DictionaryCategoryEnum.dcEditCheckReasons
                Return OVRRIDERSN

            Case DictionaryCategoryEnum.dcFeatureGroup
                Return FEATUREGROUP
            Case DictionaryCategoryEnum.dcSubClassUse
                Return INVPDCTSUBCLASSUSE
            Case DictionaryCategoryEnum.dcSubClassType
                Return INVPDCTSUBCLASSTYPE
            Case DictionaryCategoryEnum.dcInventoryItemStatus
                Return INVITEMSTATUS
            Case DictionaryCategoryEnum.dcVendorTermReason
                Return VNDTERMRSN
            Case DictionaryCategoryEnum.dcRebateAccountTransaction
                Return REBATEACCOUNTTRANSACTION
            Case DictionaryCategoryEnum.dcProductClass
                Return INVPDCTCLASS
            Case DictionaryCategoryEnum.dcProductSubClass
                Return INVPDCTSUBCLASS
            Case DictionaryCategoryEnum.dcProductUnitOfMeasure
                Return INVPDCTUOM
            Case DictionaryCategoryEnum.dcInventoryCancelReason
                Return INVORDERCANCELRSN
            Case DictionaryCategoryEnum.dcInventoryOrderItemStatus
                Return INVORDERITEMSTATUS
            Case DictionaryCategoryEnum.dcInventoryProductPackaging
                Return INVPDCTPKG
            Case DictionaryCategoryEnum.dcVoucherRejectionReason
                Return REJECTREASON
            Case DictionaryCategoryEnum.dcVoucherSecCode
                Return VOUCHER_SEC_CODE
            Case DictionaryCategoryEnum.dcProductStatus
                Return INVPDCTSTATUS
            Case DictionaryCategoryEnum.dcBankRejectionReason
                Return RSNBANKREJ
            Case DictionaryCategoryEnum.dcStateResidenceEligibility
                Return STATERESIDENCEELIG
            Case DictionaryCategoryEnum.dcProductUnitOfMeasureDD
                Return UNITOFMEASUREDD
            Case DictionaryCategoryEnum.dcEBTStatus
                ' dcEBTStatus (129) reads the "EBTCARDSTATUS" key, so EBTPANNumberStatus and
                ' EBTCardStatus, which both equal 129, read it as well.
                Return EBTCARDSTATUS
            Case DictionaryCategoryEnum.dcDenialReason
                Return DenialReason
            Case DictionaryCategoryEnum.dcCheckDenialReason
                Return CheckDenialReason
            Case DictionaryCategoryEnum.dcPeerCounselorReferralReason
                Return PeerCounselorReferralReason
            Case DictionaryCategoryEnum.dcStateDefinedAdjustedFactorValue
                Return StateDefinedAdjustedFactorValue
            Case DictionaryCategoryEnum.dcStateDefinedMedicaidIDLength
                Return StateDefinedMedicaidIDLength
            Case DictionaryCategoryEnum.dcEBTJPMCatSubcatUOM
                ' The unqualified name is the private constant holding "EBTJPMCatSubcatUOM", not
                ' the enum alias of the same name. This branch therefore returns text rather than
                ' the number 142.
                Return EBTJPMCatSubcatUOM
            Case DictionaryCategoryEnum.dcNoteSubject
                Return NoteSubject
            Case DictionaryCategoryEnum.dcSnapAction
                Return SNAPACTION
            Case DictionaryCategoryEnum.dcVendorPhoneType
                Return VNDPHONETYPE
            Case DictionaryCategoryEnum.dcFederalSanction
                Return FEDERALSACTION
            Case DictionaryCategoryEnum.dcVendorComplianceBuyDoneBy
                Return VENDORCOMPLIANCEBUYDONEBY
            Case DictionaryCategoryEnum.dcVendorEventClosingType
                Return EVENTCLOSINGTYPE
            Case DictionaryCategoryEnum.dcVendorSurveyRejectReason
                Return VNDSURVEYREJECTRSN
            Case DictionaryCategoryEnum.dcVendorComplianceBuyFoodDisposition
                Return VNDCOMPBUYFOODDISP
            Case DictionaryCategoryEnum.dcVendorComplianceStatusOrganizationReferral
                Return VNDREFERTOOTHERORG
            Case DictionaryCategoryEnum.dcVendorComplianceViolationCorrectiveAction
                Return VNDCORRECTIVEACTION
            Case DictionaryCategoryEnum.dcVendorClaimReason
                Return VENDORCLAIMREASON
            Case DictionaryCategoryEnum.dcEbtNationalUpcBenefitUnits
                Return EbtNationalUpcBenefitUnits
            Case DictionaryCategoryEnum.dcEbtNationalUpcPriceType
                Return EbtNationalUpcPriceType
            Case DictionaryCategoryEnum.dcEbtNationalUpcStatus
                Return EbtNationalUpcStatus
            Case DictionaryCategoryEnum.dcSalutation
                Return ContactSalutation
            Case DictionaryCategoryEnum.dcSuffix
                Return ContactSuffix
            Case DictionaryCategoryEnum.dcContactTableName
                Return ContactTableName
            Case DictionaryCategoryEnum.dcContactType
                ' ContactType here is the private constant "ContactType". The enum has a
                ' ContactType member too, but it equals dcNutritionEducationType and so never
                ' reaches this branch; ContactTypes does.
                Return ContactType
            Case DictionaryCategoryEnum.dcContactTitle
                Return ContactTitle
            Case DictionaryCategoryEnum.dcAddressTableName
                Return AddressTableName
            Case DictionaryCategoryEnum.dcAddressType
                Return AddressType
            Case DictionaryCategoryEnum.dcVendorDocumentType
                Return VndDocumentType
            Case DictionaryCategoryEnum.dcVendorViolationReportCriterion
                Return VndVltnRptCriterion
            Case DictionaryCategoryEnum.dcVendorAlertType
                Return VndAlertType
            Case DictionaryCategoryEnum.dcEBTMARCalcMethod
                Return EBTMARCalcMethod
            Case DictionaryCategoryEnum.dcEventSubType
                ' EventSubType is the private constant "EVENTSUBTYPE". The same-named enum alias
                ' equals dcEventSubType (160) and is routed here by value.
                Return EventSubType
            Case DictionaryCategoryEnum.dcEBTDailyFileNames
                Return EBTDailyFileNames
            Case DictionaryCategoryEnum.dcEBTBatchFileNames
                Return EBTBatchFileNames
            Case DictionaryCategoryEnum.dcSecurityQuestions
                Return SecurityQuestions
            Case DictionaryCategoryEnum.dcBankExceptionReason
                Return BankExceptionReason
            Case DictionaryCategoryEnum.dcBankExceptionAction
                Return BankExceptionAction
            Case DictionaryCategoryEnum.dcAuthRepRelationship
                Return AuthRepRelationship
            Case DictionaryCategoryEnum.dcInterviewAnswerType
                Return InterviewAnswerType
            Case DictionaryCategoryEnum.dcInterviewQuestionType
                Return InterviewQuestionType
            Case DictionaryCategoryEnum.dcInterviewType
                Return InterviewType
            Case DictionaryCategoryEnum.dcInitialContactType
                Return InitialContactType
            Case DictionaryCategoryEnum.dcAnswerNextAction
                Return AnswerNextAction
            Case DictionaryCategoryEnum.dcDeliverySystemType
                Return DeliverySystemType
            Case DictionaryCategoryEnum.dcProrationRule
                Return ProrationRule
            Case DictionaryCategoryEnum.dcMeasurementSource
                Return MeasurementSource
            Case DictionaryCategoryEnum.dcAplType
                Return APLTYPE
            ' Reached for any enum value with no Case above, including an integer cast to the
            ' enum; there is no fallback category.
            Case Else
                ' Example: CType(999, DictionaryCategoryEnum) reaches this branch, and GetList
                ' passes the exception on to its caller before the shared view's filter is
                ' changed.
                Throw New Exception("Unknown Category")
        End Select
    End Function

    ''' <summary>
    ''' Takes the raw stored category name instead of an enum member, so it can read categories that
    ''' have no member, such as the public constants CAT_NOTIFY_PROCESS and UseCodeRequired. A name
    ''' that matches no rows gives an empty array, not an error. With the defaults, inactive rows
    ''' are kept and hidden rows are dropped; the result is in SortValue order.
    ''' </summary>
    Public Shared Function GetDescriptions(ByVal categoryName As String, Optional ByVal omitInactive As Boolean = False, Optional ByVal includeHidden As Boolean = False) As String()
        ' A List is used because the row count is not known in advance; ToArray at the end copies
        ' it into the returned String array. When no rows pass the filter, the list stays empty
        ' and the result is a zero-length array.
        Dim varString As New List(Of String)

        Try
            ' omitInactive and includeHidden go straight through unchanged. A quote in
            ' categoryName is escaped inside SetCategory, so callers pass the raw stored key.
            SetCategory(categoryName, omitInactive, includeHidden)
            Dim row As DataRowView
            ' Enumerates the shared view right after SetCategory; nothing may run between the two
            ' that looks up another category.
            For Each row In Dictionary.ReferenceDictionary
                ' Only DESCRIPTION is read, so two rows with different codes but the same text
                ' give two equal strings. Callers that need the codes use GetList instead.
                varString.Add(row("DESCRIPTION").ToString)
            Next

        Catch
            ' Throw with no operand rethrows the same exception with its stack trace. Failures
            ' while loading or filtering the view therefore reach the caller as they were raised.
            Throw
        End Try

        ' The array is built fresh here, so changing it affects neither the view nor later calls.
        Return varString.ToArray
    End Function

    ''' <summary>
    ''' activeItemsOnly is passed as SetCategory's omitInactive and hiddenItemsAlso as its
    ''' includeHidden, so the defaults keep inactive items and drop hidden ones. Each call builds a
    ''' fresh list from the view, so changing a returned list does not touch the cache.
    ''' </summary>
    Public Shared Function GetList(ByVal cat As DictionaryCategoryEnum, Optional ByVal activeItemsOnly As Boolean = False, Optional ByVal hiddenItemsAlso As Boolean = False) As DictionaryListItems
        ' A new collection per call, filled below from the filtered view.
        Dim dictionaryList As New DictionaryListItems
        Try
            ' GetCategoryName runs first, so an unknown enum value throws before the shared view
            ' is touched, and the filter from the previous lookup is left in place.
            SetCategory(GetCategoryName(cat), activeItemsOnly, hiddenItemsAlso)
            Dim row As DataRowView
            ' Rows arrive in SortValue order because SetCategory sets Sort. The Sort text
            ' "SortValue" and the "SORTVALUE" read below name the same column, since DataTable
            ' column lookup ignores case when names are unique.
            For Each row In Dictionary.ReferenceDictionary
                ' ToString on a DBNull field gives an empty string, so a null column reaches
                ' DictionaryListItem as "" rather than failing. ACTIVE, SYSTEMDEFINED and HIDDEN
                ' are passed as their stored text, not converted to Boolean. Each item is stamped
                ' with cat, not with the stored category name.
                dictionaryList.Add(New DictionaryListItem(cat, row("EXTERNALID").ToString, row("DESCRIPTION").ToString, row("SORTVALUE").ToString, row("ACTIVE").ToString, row("SYSTEMDEFINED").ToString, row("HIDDEN").ToString))
            Next
        Catch ex As Exception
            ' Any failure, including "Unknown Category" from GetCategoryName or a column missing
            ' from the row, leaves through here to the caller, and no partial list is returned.
            Throw ex
        End Try

        ' An empty collection, not Nothing, when the category has no rows passing the filter.
        Return dictionaryList
    End Function

    ''' <summary>
    ''' Inactive items count as valid because activeItemsOnly is always False here; hidden items
    ''' count only when getHidden is True. The whole category is rebuilt on every call, so checking
    ''' many values in a loop repeats the filter and the copy each time.
    ''' </summary>
    Public Shared Function IsValidItem(ByVal cat As DictionaryCategoryEnum, ByVal value As String, Optional ByVal getHidden As Boolean = False) As Boolean
        ' Starts False, so an empty category, or one with no matching code, returns False.
        Dim isValid As Boolean = False
        Dim item As DictionaryListItem
        Dim itemList As DictionaryListItems

        ' Example: if GENDER holds "M" with HIDDEN 'N' and "X" with HIDDEN 'Y', then
        ' IsValidItem(dcGender, "X") is False and IsValidItem(dcGender, "X", True) is True. The
        ' "Unknown Category" exception from GetList is not caught here.
        itemList = Dictionary.GetList(cat, False, getHidden)
        For Each item In itemList
            ' The first item whose ExternalID equals value decides the result; value is used as
            ' given, with no trimming, so a code with stray spaces is reported invalid.
            If item.ExternalID = value Then
                ' VB string equality treats Nothing as equal to "". Passing Nothing for value
                ' therefore matches an item whose EXTERNALID was null or empty, since GetList
                ' turned that into "".
                isValid = True
                Exit For
            End If
        Next

        Return isValid
    End Function

    ''' <summary>
    ''' Returns "" when no item matches, which a caller cannot tell apart from an item whose
    ''' description is empty. Inactive items are searched too, so a retired code still resolves to
    ''' its text; hidden items only when hiddenItemsAlso is True.
    ''' </summary>
    Public Shared Function GetListItemDescription(ByVal category As DictionaryCategoryEnum, ByVal value As String, Optional ByVal hiddenItemsAlso As Boolean = False) As String
        ' The value returned when the list is empty or no item matches.
        Dim description As String = ""

        ' GetList does the filtering and copying, so this method, like IsValidItem, builds a full
        ' list on every call and keeps nothing between calls.
        Dim list As DictionaryListItems = GetList(category, False, hiddenItemsAlso)
        For Each li As DictionaryListItem In list
            ' The first match wins, so if a category held the same ExternalID twice, the one with
            ' the lower SortValue would supply the description.
            If li.ExternalID = value Then
                ' The text as stored; a DESCRIPTION that was null arrives here as "" because
                ' GetList converted it with ToString.
                description = li.Description
                Exit For
            End If
        Next

        ' Example: GetListItemDescription(dcGender, "M") returns the DESCRIPTION of the first
        ' GENDER row, in SortValue order, whose EXTERNALID is "M".
        Return description
    End Function

    ''' <summary>
    ''' Narrows the one shared view in place rather than building a new one, so the filter and sort
    ''' set here stay on the view until the next call replaces them. Callers must enumerate
    ''' ReferenceDictionary straight after this call, before any other lookup in this class runs, or
    ''' they read the rows of whatever category was set last.
    ''' </summary>
    Private Shared Sub SetCategory(ByVal categoryName As String, ByVal omitInactive As Boolean, ByVal includeHidden As Boolean)
        ' The With block reads ReferenceDictionary once, which loads the view if this is the first
        ' lookup, and every assignment below applies to that shared instance. Each assignment to
        ' RowFilter or Sort makes the view recompute which rows it exposes. The view is in its
        ' final combined state before the caller enumerates it.
        With Dictionary.ReferenceDictionary
            ' Single quotes in the name are doubled because RowFilter uses DataView expression
            ' syntax, where a quote ends the literal; a name like O'X becomes CATEGORY='O''X'. The
            ' filter is assigned fresh here rather than appended to, so flags from an earlier call
            ' never carry over.
            .RowFilter = String.Format("CATEGORY='{0}'", Replace(categoryName, "'", "''"))
            If omitInactive Then
                ' Only rows whose ACTIVE is 'Y' pass, so a null or any other value counts as
                ' inactive when this flag is set.
                .RowFilter &= " AND ACTIVE='Y'"
            End If
            If Not includeHidden Then
                ' Only rows whose HIDDEN is 'N' pass, so a row with any other value, including
                ' null, is left out unless includeHidden is True. Example: "GENDER" with
                ' omitInactive True and includeHidden False gives CATEGORY='GENDER' AND ACTIVE='Y'
                ' AND HIDDEN='N'.
                .RowFilter &= " AND HIDDEN='N'"
            End If
            ' Sort is set on every call, so each lookup returns rows in SortValue order whatever a
            ' previous caller left on the shared view.
            .Sort = "SortValue"
        End With

    End Sub

End Class
