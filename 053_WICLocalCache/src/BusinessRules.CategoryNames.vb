' Translates a business rule kind, given as a BusinessRulesTypeEnum value, into the string key
' under which that rule's setting is stored. A single Select Case pairs each enum member with one
' constant and returns that constant's value. The function does not read the stored setting
' itself, and it reads no instance state, so it can be called in any order. Input with no matching
' arm ends in an exception rather than a default key.
Imports WIC.LocalCache.Common
Imports DraleniaDataAccess = DRALENIA.BPDS.DataAccess

Partial Public Class BusinessRules


#Region " Private Methods "
    ''' <summary>
    ''' Returns the cache key under which the setting for one business rule kind is stored. The key
    ''' is the value of the constant named in each arm, not the constant's identifier. Renaming a
    ''' constant therefore leaves lookups unchanged, while changing its value points the rule at a
    ''' different stored setting. Two kinds returning the same constant would share one setting. The
    ''' function is Private and Shared, so it needs no instance and can be called only from members
    ''' of this class, including its other partial parts.
    ''' </summary>
    Private Overloads Shared Function GetCategoryName(ByVal category As BusinessRulesTypeEnum) As String
        ' Select Case compares the enum's underlying values and takes the first arm that matches.
        ' If two members of BusinessRulesTypeEnum share one underlying value, both resolve to
        ' whichever arm comes first in this list, and the later arm is never reached. Listing the
        ' same member twice also compiles without error, and the second arm is dead. The
        ' alphabetical order is for reading only; moving arms changes nothing as long as every
        ' value is distinct.
        Select Case category
            ' Enum member names and constant names do not follow one pattern (compare
            ' brtCertEndOfMonth with EndOfMonthCert, or brtNumberOfWebRetries with
            ' MIMETONumberOfWebRetries). The mapping has to be read arm by arm rather than inferred
            ' from the names.
            Case BusinessRulesTypeEnum.brt1yearInfantCert : Return OneYearInfantCert
            ' Each of the three SOAP arms returns its own key. Turning on the setting for
            ' analysis, education or plan has no effect on the other two here, because each is
            ' looked up separately.
            Case BusinessRulesTypeEnum.brtAddAnalysisToSOAP : Return AddAnalysisToSOAP
            Case BusinessRulesTypeEnum.brtAddEducationToSOAP : Return AddEducationToSOAP
            Case BusinessRulesTypeEnum.brtAddPlanToSOAP : Return AddPlanToSOAP
            ' This is one of several length rules with separate keys, along with bank account
            ' number, service site, stamp, vendor ID and user ID lengths further down. None of
            ' them falls back on another, so each needs its own arm and its own stored setting.
            Case BusinessRulesTypeEnum.brtAgencySiteLength : Return AgencySiteLength
            Case BusinessRulesTypeEnum.brtAppointmentConfirmedDialogEnabled : Return AppointmentConfirmedDialogEnabled
            Case BusinessRulesTypeEnum.brtAppointmentReminderEmailEnabled : Return AppointmentReminderEmailEnabled
            Case BusinessRulesTypeEnum.brtAppointmentReminderLogDetailsEnabled : Return AppointmentReminderLogDetailsEnabled
            Case BusinessRulesTypeEnum.brtAppointmentWeekViewEnabled : Return AppointmentWeekViewEnabled
            ' Here the constant adds a suffix the member lacks. A lookup of brtAssignRisk returns
            ' the value of AssignRiskValue, not a constant named AssignRisk, so searching for the
            ' member's short form will miss the key.
            Case BusinessRulesTypeEnum.brtAssignRisk : Return AssignRiskValue
            ' The constant is a shortened form of the member name, which is another case where the
            ' pairing has to be read from this arm.
            Case BusinessRulesTypeEnum.brtAutoAddBreastfeedingItems : Return AutoAddBfItems
            ' Members spelled with the btr prefix, here and below, are distinct enum names. They
            ' must be written exactly as the enum declares them, because respelling one with brt
            ' would name a different member or none at all.
            Case BusinessRulesTypeEnum.btrAutoWICCategory : Return AutoWICCategory
            Case BusinessRulesTypeEnum.brtBankAccountNumLength : Return BankAccountNumLength
            ' This is the only constant in the list with the cnst prefix. The prefix is part of
            ' its identifier and changes nothing about how the key is returned.
            Case BusinessRulesTypeEnum.brtBankEx_AllowPostToVoidedFI : Return cnstBankEx_AllowPostToVoidedFI
            ' Most banking arms drop "ing" from the member name in the constant, so
            ' brtBankingPaidFileImport returns BankPaidFileImport. The state code arm below keeps
            ' it as BankingStateCode. Both spellings have to be kept as they are declared.
            Case BusinessRulesTypeEnum.brtBankingIssuanceFileExport : Return BankIssuanceFileExport
            Case BusinessRulesTypeEnum.brtBankingPaidFileImport : Return BankPaidFileImport
            Case BusinessRulesTypeEnum.brtBankingPriceFileExport : Return BankPriceFileExport
            Case BusinessRulesTypeEnum.brtBankingStampFileExport : Return BankStampFileExport
            Case BusinessRulesTypeEnum.brtBankingStateCode : Return BankingStateCode
            Case BusinessRulesTypeEnum.brtBankingStopPayFileExport : Return BankStopPayFileExoprt
            Case BusinessRulesTypeEnum.brtBankingVendorFileExport : Return BankVendorFileExport
            Case BusinessRulesTypeEnum.brtBloodworkNeededBefore1stBirthday : Return BloodworkNeededBefore1stBirthday
            ' The interval, maximum and minimum of the BMI growth grid are stored under three
            ' separate keys. Each is looked up on its own, and this function does not relate one
            ' to another, such as keeping the minimum below the maximum.
            Case BusinessRulesTypeEnum.brtBMIGrowthGridInterval : Return BMIGrowthGridIntervalValue
            Case BusinessRulesTypeEnum.brtBMIGrowthGridMax : Return BMIGrowthGridRangeMax
            Case BusinessRulesTypeEnum.brtBMIGrowthGridMin : Return BMIGrowthGridRangeMin
            Case BusinessRulesTypeEnum.brtBWIssuanceLimit : Return BWIssuanceLimit
            Case BusinessRulesTypeEnum.brtBWRequireNote : Return BWRequireNote
            ' The word order is reversed between the member and the constant. A lookup of
            ' brtCanVendorScan returns the value of VendorScanEnabled.
            Case BusinessRulesTypeEnum.brtCanVendorScan : Return VendorScanEnabled
            Case BusinessRulesTypeEnum.brtCaptureMedicalHome : Return CaptureMedicalHome
            Case BusinessRulesTypeEnum.brtCaptureTribe : Return CaptureTribe
            ' Visual Basic compares identifiers without regard to case, so the casing differences
            ' between members and constants here and elsewhere (Caseloadservicesite against
            ' CaseloadServicesite) have no effect. It also means two constants that differ only in
            ' case could not both be declared.
            Case BusinessRulesTypeEnum.brtCaseloadservicesite : Return CaseloadServicesite
            Case BusinessRulesTypeEnum.brtCertDateInList : Return CertDateInList
            Case BusinessRulesTypeEnum.brtCertEndOfMonth : Return EndOfMonthCert
            ' Pending-proof behaviour is spread over several independent keys: these certification
            ' limits, the CLN allow-pending arms below, and the pending ID and residency proof
            ' values further down. The function returns whichever one is asked for and never
            ' combines them.
            Case BusinessRulesTypeEnum.brtCertLimitWithPendingIdProof : Return CertLimitWithPendingIdProof
            Case BusinessRulesTypeEnum.brtCertLimitWithPendingResidencyProof : Return CertLimitWithPendingResidencyProof
            Case BusinessRulesTypeEnum.brtCertNoticeAutomaticPrint : Return CertNoticeAutomaticPrint
            ' The Cheque arm comes before the Check arm, so the list is not strictly alphabetical
            ' here. Because every arm tests a distinct member, the position has no effect on the
            ' result.
            Case BusinessRulesTypeEnum.brtChequePrinterNameTrayOverride : Return ChequePrinterNameTrayOverride
            Case BusinessRulesTypeEnum.brtCheckCertification : Return CheckCertification
            Case BusinessRulesTypeEnum.brtCheckOverlayId : Return CheckOverlayId
            ' Child and infant certification lengths use differently styled constants,
            ' CLN_ChildCertLength here and CLN_INFANT_CERT_LENGTH further down. The one-year
            ' infant certification arm at the top has a third, separate key.
            Case BusinessRulesTypeEnum.brtChildCertLength : Return CLN_ChildCertLength
            Case BusinessRulesTypeEnum.brtClientAdjEligibility : Return ClientAdjEligibility
            ' Several brtCLN members map to constants without the CLN part, such as
            ' AllowFutureBenefitsWithinDays here and AllowDelayBloodwork,
            ' BenefitsStartOnFirstDayOfMonth and CreateInitialMonthToMonthBenefit below. Others,
            ' such as CLN_AllowUnknownHtWt and CLN_EnableCheckImagePreview, keep it, so the prefix
            ' on the member does not tell you the prefix on the constant.
            Case BusinessRulesTypeEnum.brtCLNAllowFutureBenefitsWithinDays : Return AllowFutureBenefitsWithinDays
            Case BusinessRulesTypeEnum.brtCLNAllowPendingProofIncome : Return CLNAllowPendingProofIncome
            Case BusinessRulesTypeEnum.brtCLNAllowPendingProofResidency : Return CLNAllowPendingProofResidency
            ' The member ends in "Id" and the constant in "ID". Since identifiers ignore case,
            ' only the spelling matters for this arm to compile.
            Case BusinessRulesTypeEnum.brtCLNAllowPendingProofId : Return CLNAllowPendingProofID
            Case BusinessRulesTypeEnum.brtClnCaptureStaffSignature : Return ClnCaptureStaffSignature
            Case BusinessRulesTypeEnum.brtCLNDefaultStaffID : Return ClnDefaultStaffID
            Case BusinessRulesTypeEnum.brtCLNMedicalUpdateLabel : Return ClnMedicalUpdateLabel
            Case BusinessRulesTypeEnum.brtCLNNutritionEducationIsRequired : Return ClnNutritionEducationIsRequired
            Case BusinessRulesTypeEnum.brtCLNRemoveDefaultRace : Return ClnRemoveDefaultRace
            Case BusinessRulesTypeEnum.brtCLNSOAPIsRequired : Return ClnSOAPIsRequired
            Case BusinessRulesTypeEnum.brtCLN_AllowDelayBloodwork : Return AllowDelayBloodwork
            Case BusinessRulesTypeEnum.brtCLN_AllowUnknownBirthHtWt : Return CLN_AllowUnknownBirthHtWt
            Case BusinessRulesTypeEnum.brtCLN_AllowUnknownHtWt : Return CLN_AllowUnknownHtWt
            Case BusinessRulesTypeEnum.brtCLN_BenefitsStartOnFirstDayOfMonth : Return BenefitsStartOnFirstDayOfMonth
            Case BusinessRulesTypeEnum.brtCLN_CVBPrintNotToExceed : Return CLN_CVBPrintNotToExceed
            Case BusinessRulesTypeEnum.brtCLN_CreateInitialMonthToMonthBenefit : Return CreateInitialMonthToMonthBenefit
            Case BusinessRulesTypeEnum.brtCLN_EnableCheckImagePreview : Return CLN_EnableCheckImagePreview
            Case BusinessRulesTypeEnum.brtCLN_InitialContactTypeDefault : Return InitialContactTypeDefault
            Case BusinessRulesTypeEnum.brtCLN_PromptForPFDTUAdjustment : Return PromptForPFDTUAdjustment
            Case BusinessRulesTypeEnum.brtCLN_SuggestLastBenefitForChildren : Return SuggestLastBenefitForChildren
            Case BusinessRulesTypeEnum.brtCLN_SuppressBirthDataOnGrowthGrid : Return CLN_SuppressBirthDataOnGrowthGrid
            Case BusinessRulesTypeEnum.brtCollectMaterialGiven : Return CollectMaterialsGiven
            Case BusinessRulesTypeEnum.brtCommunicateParticipantsExternally : Return CommunicateParticipantsExternally
            ' A short member name maps to a longer constant here and on the next line.
            ' brtComplaint returns ComplaintCurrentDate, and brtComplianceBuy returns
            ' ComplianceBuyEventFollowup.
            Case BusinessRulesTypeEnum.brtComplaint : Return ComplaintCurrentDate
            Case BusinessRulesTypeEnum.brtComplianceBuy : Return ComplianceBuyEventFollowup
            Case BusinessRulesTypeEnum.brtComplianceBuyChecksReturned : Return ComplianceBuyChecksReturned
            Case BusinessRulesTypeEnum.btrCPAFollowupRequireIssuanceFreqOnly : Return CPAFollowupRequireIssuanceFreqOnly
            Case BusinessRulesTypeEnum.btrCreateGeneralNoteWhenMailingChecks : Return CreateGeneralNoteWhenMailingChecks
            Case BusinessRulesTypeEnum.brtCreateMCAs : Return CreateMCAs
            Case BusinessRulesTypeEnum.brtDatasyncIncludesExternalID : Return DatasyncIncludesExternalID
            ' The over-50-vendor pricing day and the flag for using cost containment of over-50
            ' vendors, further down, are two separate keys. This function returns one or the other
            ' and does not link them.
            Case BusinessRulesTypeEnum.brtDayToCalculateOver50VendorPrices : Return DayToCalculateOver50VendorPrices
            ' The number of days allowed for income and residency copies is stored apart from the
            ' enable flags for copying income and residency further down. A caller that needs both
            ' has to call this function twice.
            Case BusinessRulesTypeEnum.brtDaysAllowIncomeCopy : Return DaysAllowowed4IncomeCopy
            Case BusinessRulesTypeEnum.brtDaysAllowResidencyCopy : Return DaysAllowed4ResidencyProofCopy
            ' The days that a VOC stays valid have one key for each of five participant
            ' categories. The default food package arms below follow the same pattern of five, and
            ' each category is mapped on its own.
            Case BusinessRulesTypeEnum.brtDaysVocValidForBreastfeeding : Return DaysVocValidForBreastfeeding
            Case BusinessRulesTypeEnum.brtDaysVocValidForChild : Return DaysVocValidForChild
            Case BusinessRulesTypeEnum.brtDaysVocValidForInfant : Return DaysVocValidForInfant
            Case BusinessRulesTypeEnum.brtDaysVocValidForNonBreastfeeding : Return DaysVocValidForNonBreastfeeding
            Case BusinessRulesTypeEnum.brtDaysVocValidForPregnant : Return DaysVocValidForPregnant
            ' The brtDD_ members map to constants that begin with DirectDist, so the two names
            ' share only the part after the prefix.
            Case BusinessRulesTypeEnum.brtDD_EnableInternalInventory : Return DirectDistEnableInternalInventory
            Case BusinessRulesTypeEnum.brtDD_EnableQuickBooks : Return DirectDistEnableQuickBooks
            Case BusinessRulesTypeEnum.brtDefaultPackageBreastFeeding : Return DefaultFoodPkgBF
            Case BusinessRulesTypeEnum.brtDefaultPackageChild : Return DefaultFoodPkgChild
            Case BusinessRulesTypeEnum.brtDefaultPackageInfant : Return DefaultFoodPkgInfant
            Case BusinessRulesTypeEnum.brtDefaultPackageNonBreastFeeding : Return DefaultFoodPkgNonBF
            Case BusinessRulesTypeEnum.brtDefaultPackagePregnant : Return DefaultFoodPkgPregnant
            Case BusinessRulesTypeEnum.brtDeleteEdContact : Return DeleteEdContact
            ' Each delivery system type has its own enable key. Nothing here makes these four
            ' mutually exclusive or requires one of them to be set; the function only names the
            ' key for the type asked about.
            Case BusinessRulesTypeEnum.brtDeliverySystemTypeCheck : Return EnableDeliveryTypeCheck
            Case BusinessRulesTypeEnum.brtDeliverySystemTypeDistributionList : Return EnableDeliveryTypeDistributionList
            Case BusinessRulesTypeEnum.brtDeliverySystemTypeEBT : Return EnableDeliveryTypeEBT
            Case BusinessRulesTypeEnum.brtDeliverySystemTypeVoucher : Return EnableDeliveryTypeVoucher
            Case BusinessRulesTypeEnum.brtDirectShipPrintOrder : Return DirectShipPrintOrder
            Case BusinessRulesTypeEnum.brtDirectShipPrintReceipt : Return DirectShipPrintReceipt
            Case BusinessRulesTypeEnum.brtDisplayClassesInMissedAppointmentFollowup : Return DisplayClassesInMissedAppointmentFollowup
            Case BusinessRulesTypeEnum.btrDspChildrenUnder5ChecksNotEligibleMsgs : Return DspChildrenUnder5ChecksNotEligibleMsgs
            ' EBT settings are spread over separate arms. These two are here, and the EBT offline
            ' and EBT compliance-buy arms come near the end under names without the brt prefix.
            Case BusinessRulesTypeEnum.brtEBTAgencyBIN : Return EBTAgencyBIN
            Case BusinessRulesTypeEnum.brtEBTConnectionTimeout : Return EBTConnTimeout
            Case BusinessRulesTypeEnum.brtEducationContactForChecks : Return EducationContactForChecks
            Case BusinessRulesTypeEnum.btrEmphasizeMarkedLostStolenShecksOnChecksHistoryTab : Return EmphasizeMarkedLostStolenShecksOnChecksHistoryTab
            Case BusinessRulesTypeEnum.brtEnableCopyIncome : Return EnableCopyIncome
            Case BusinessRulesTypeEnum.brtEnableCopyResidency : Return EnableCopyResidency
            Case BusinessRulesTypeEnum.brtEndCertWeekend : Return EndCertBeforeWeekend
            ' The three-month rolling average settings (the average itself, the variance method,
            ' the number of standard deviations and the cost-containment variant two lines below)
            ' each have their own key and are returned independently.
            Case BusinessRulesTypeEnum.brtEOD3MonthRollingAvg : Return EOD3MonthRollingAvg
            Case BusinessRulesTypeEnum.brtEOD3MonthRollingAvgVarianceMethod : Return EOD3MonthRollingAvgVarianceMethod
            Case BusinessRulesTypeEnum.brtEOD3MonthRollingAvNbrStdDeviations : Return EOD3MonthRollingAvNbrStdDeviations
            Case BusinessRulesTypeEnum.brtEODBankUsesCSCFileFormat : Return EODBankUsesCSCFileFormat
            Case BusinessRulesTypeEnum.brtEODCostContainmentOnlyUses3MonthAvg : Return EODCostContainmentOnlyUses3MonthAvg
            Case BusinessRulesTypeEnum.brtExcludeSubjective : Return ExcludeSubjective
            Case BusinessRulesTypeEnum.brtExternalIDName : Return ExternalIDName
            Case BusinessRulesTypeEnum.brtExternalSystemState : Return ExternalSystemState
            Case BusinessRulesTypeEnum.brtExtDualParticipation : Return ExtDualParticipation
            ' FIExpirationDays and FiscalYearEnd are neighbours only because of alphabetical
            ' order. The function treats one as no more related to the other than to any other
            ' arm.
            Case BusinessRulesTypeEnum.brtFIExpirationDays : Return FIExpirationDays
            Case BusinessRulesTypeEnum.brtFiscalYearEnd : Return FiscalYearEnd
            Case BusinessRulesTypeEnum.brtFormulaWholesalerEnabled : Return FormulaWholesalerEnabled
            ' Only the key string is returned here, never the stored setting itself. A date rule,
            ' a numeric limit and an on/off flag all look alike to this function, whatever prefix
            ' the constant carries.
            Case BusinessRulesTypeEnum.brtFoodPackageImplementationDate : Return dFoodPackageImplementationDate
            Case BusinessRulesTypeEnum.btrGenerateIDAlert : Return GenerateIDAlert
            Case BusinessRulesTypeEnum.brtGestationalDiabetesReminder : Return GestationDiabetesReminder
            Case BusinessRulesTypeEnum.brtGranteeName : Return GranteeName
            ' The health note sort order and the general note sort order further down are two
            ' distinct keys, HealthNoteOrder and NoteSortOrder. Changing one has no bearing on the
            ' other.
            Case BusinessRulesTypeEnum.brtHealthNoteSortOrder : Return HealthNoteOrder
            Case BusinessRulesTypeEnum.brtHidePrePregnancyHeight : Return HidePrePregnancyHeight
            Case BusinessRulesTypeEnum.brtHideMedicaidID : Return HideMedicaidID
            ' Worked case: GetCategoryName(BusinessRulesTypeEnum.brtHideSSN) matches this arm and
            ' returns the value of HideSocialSecurityNo. The member's abbreviation is spelled out
            ' in the constant here, so neither name can be derived from the other.
            Case BusinessRulesTypeEnum.brtHideSSN : Return HideSocialSecurityNo
            Case BusinessRulesTypeEnum.brtHospitalDischargeDateRequired : Return HospitalDischargeDateRequired
            ' The Include arms map almost one to one onto constants of the same stem. One
            ' exception in this group is brtIncludeNotesSubject, which returns the CLN_-prefixed
            ' constant CLN_IncludeNotesSubject.
            Case BusinessRulesTypeEnum.brtIncludeBankReconciliation : Return IncludeBankReconciliation
            Case BusinessRulesTypeEnum.brtIncludeCaseCounts : Return IncludeCaseCounts
            Case BusinessRulesTypeEnum.brtIncludeCaseloadProjection : Return IncludeCaseloadProjection
            Case BusinessRulesTypeEnum.brtIncludeCaseloadUnduplicatedTables : Return IncludeCaseloadUnduplicatedTables
            Case BusinessRulesTypeEnum.brtIncludeCDCFiles : Return IncludeCDCFiles
            Case BusinessRulesTypeEnum.brtIncludeCheckDigit : Return IncludeCheckDigit
            Case BusinessRulesTypeEnum.brtIncludeDirectDistributionEODReports : Return IncludeDirectDistributionEODReports
            Case BusinessRulesTypeEnum.brtIncludeDirectDistributionEOMReports : Return IncludeDirectDistributionEOMReports
            Case BusinessRulesTypeEnum.brtIncludeDualEnrollmentTables : Return IncludeDualEnrollmentTables
            Case BusinessRulesTypeEnum.brtIncludeFinancialReports : Return IncludeFinancialReports
            Case BusinessRulesTypeEnum.brtIncludeGrantees : Return IncludeGrantees
            Case BusinessRulesTypeEnum.brtIncludeHighRiskData : Return IncludeHighRiskData
            Case BusinessRulesTypeEnum.brtIncludeHighRiskReports : Return IncludeHighRiskReports
            Case BusinessRulesTypeEnum.brtIncludeNotesSubject : Return CLN_IncludeNotesSubject
            Case BusinessRulesTypeEnum.brtIncludeOptionalCaseloadReports : Return IncludeOptionalCaseloadReports
            Case BusinessRulesTypeEnum.brtIncludeOptionalEnrollmentReports : Return IncludeOptionalEnrollmentReports
            Case BusinessRulesTypeEnum.brtIncludeOptionalFoodInstrumentReports : Return IncludeOptionalFoodInstrumentReports
            Case BusinessRulesTypeEnum.brtIncludeOptionalNutritionReports : Return IncludeOptionalNutritionReports
            Case BusinessRulesTypeEnum.brtIncludeOptionalOperationReports : Return IncludeOptionalOperationReports
            Case BusinessRulesTypeEnum.brtIncludeOptionalVendorReports : Return IncludeOptionalVendorReports
            Case BusinessRulesTypeEnum.brtIncludeParticipantFormula : Return IncludeParticipantFormula
            Case BusinessRulesTypeEnum.brtIncludeRedemptionTables : Return IncludeRedemptionTables
            Case BusinessRulesTypeEnum.brtIncomeViewFreq : Return IncomeViewFreq
            Case BusinessRulesTypeEnum.brtIneligibleReportDateRangeEnable : Return IneligibleReportDateRangeEnable
            Case BusinessRulesTypeEnum.brtInfantBloodWork : Return InfantBloodWork
            ' The infant certification length and the infant recertification arm two lines below
            ' both use upper-case constants. The key is whatever those constants hold, whatever
            ' their naming style.
            Case BusinessRulesTypeEnum.brtInfantCertLength : Return CLN_INFANT_CERT_LENGTH
            Case BusinessRulesTypeEnum.brtInfantMCADueInMonths : Return InfantMCADueInMonths
            Case BusinessRulesTypeEnum.brtInfantReCertBefore1stBirthday : Return CLN_INFANT_RECERT_BEFORE_1STBIRTHDAY
            ' The brtIs prefix on the member is dropped in the constant.
            ' brtIsEnableNewDirectDistribution returns EnableNewDirectDistribution, and the next
            ' five arms follow the same pattern.
            Case BusinessRulesTypeEnum.brtIsEnableNewDirectDistribution : Return EnableNewDirectDistribution
            Case BusinessRulesTypeEnum.brtIsEODExportingVelvirexDataWarehouseFiles : Return EODExportingVelvirexDataWarehouseFiles
            Case BusinessRulesTypeEnum.brtIsExternalSearchEnabled : Return ExternalSearchEnabled
            Case BusinessRulesTypeEnum.brtIsExternalUpdatesEnabled : Return ExternalUpdatesEnabled
            Case BusinessRulesTypeEnum.brtIsRaceButtonEnabledOnPrescreen : Return RaceButtonEnabledOnPrescreen
            Case BusinessRulesTypeEnum.brtLogonOnlyValidExternally : Return LogonOnlyValidExternally
            ' Each pairing of package fraction and participant category has its own key. This
            ' function gives no fallback from one pairing to another, so a pairing without an arm
            ' here raises the error at the end.
            Case BusinessRulesTypeEnum.brtMaxDaysHalfPackageBreastfeeding : Return MaxDaysHalfPackageBreastfeeding
            ' The half, quarter and three-quarter package limits each have a key for every
            ' participant category listed. The quarter block has no infant arm, and the function
            ' returns exactly the arm that matches.
            Case BusinessRulesTypeEnum.brtMaxDaysHalfPackageChild : Return MaxDaysHalfPackageChild
            Case BusinessRulesTypeEnum.brtMaxDaysHalfPackageInfant : Return MaxDaysHalfPackageInfant
            Case BusinessRulesTypeEnum.brtMaxDaysHalfPackageNonBreastfeeding : Return MaxDaysHalfPackageNonBreastfeeding
            Case BusinessRulesTypeEnum.brtMaxDaysHalfPackagePregnant : Return MaxDaysHalfPackagePregnant
            Case BusinessRulesTypeEnum.brtMaxDaysQuarterPackageBreastfeeding : Return MaxDaysQuarterPackageBreastfeeding
            Case BusinessRulesTypeEnum.brtMaxDaysQuarterPackageChild : Return MaxDaysQuarterPackageChild
            Case BusinessRulesTypeEnum.brtMaxDaysQuarterPackageNonBreastfeeding : Return MaxDaysQuarterPackageNonBreastfeeding
            Case BusinessRulesTypeEnum.brtMaxDaysQuarterPackagePregnant : Return MaxDaysQuarterPackagePregnant
            ' The child and woman age limits sit between the quarter and three-quarter package
            ' arms. Since arm order is irrelevant for distinct members, this placement does not
            ' affect either group.
            Case BusinessRulesTypeEnum.brtMaximumChildAge : Return MaximumChildAge
            Case BusinessRulesTypeEnum.brtMaximumWomanAge : Return MaximumWomanAge
            Case BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageBreastfeeding : Return MaxDaysThreeQuarterPackageBreastfeeding
            Case BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageChild : Return MaxDaysThreeQuarterPackageChild
            Case BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageInfant : Return MaxDaysThreeQuarterPackageInfant
            Case BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackageNonBreastfeeding : Return MaxDaysThreeQuarterPackageNonBreastfeeding
            Case BusinessRulesTypeEnum.brtMaxDaysThreeQuarterPackagePregnant : Return MaxDaysThreeQuarterPackagePregnant
            ' This is one of several upper-case constants in the list. It is returned exactly like
            ' the mixed-case ones.
            Case BusinessRulesTypeEnum.brtMaxSearchRowsReturned : Return MAX_SEARCH_ROWS_RETURNED
            ' The minimum woman age below and the maximum woman age above are separate keys. This
            ' function does not check that one is lower than the other; any such rule would have
            ' to be applied to the stored values after they are read.
            Case BusinessRulesTypeEnum.brtMinimumNumberOfContacts : Return MinimumNumberOfContacts
            Case BusinessRulesTypeEnum.brtMinimumWomanAge : Return MinimumWomanAge
            Case BusinessRulesTypeEnum.brtMonthEndInclStateDefinedReports : Return MonthEndInclStateDefinedRPTS
            Case BusinessRulesTypeEnum.btrNameCharsMaxNumber : Return NameCharsMaxNumber
            Case BusinessRulesTypeEnum.brtNoSubjectiveInSOAP : Return NoSubjectiveInSOAP
            Case BusinessRulesTypeEnum.brtNoteSortOrder : Return NoteSortOrder
            ' The retry count here and the time between retries further down are separate keys,
            ' each returned independently of the other.
            Case BusinessRulesTypeEnum.brtNumberOfWebRetries : Return MIMETONumberOfWebRetries
            ' The member and the constant share little wording. brtOnSiteGroupDisplayMode returns
            ' the value of WorkWithOnsiteGroup.
            Case BusinessRulesTypeEnum.brtOnSiteGroupDisplayMode : Return WorkWithOnsiteGroup
            Case BusinessRulesTypeEnum.brtOnus : Return ONUS
            Case BusinessRulesTypeEnum.brtOtherWICProgramsServed : Return OtherWICProgramsServed
            Case BusinessRulesTypeEnum.brtPasswordDaysValue : Return PasswordDaysValue
            Case BusinessRulesTypeEnum.brtPasswordResetValue : Return PasswordResetValue
            ' brtPeerGroupRecalculations returns RecalculatePeergroupPricing. The words are
            ' reordered and extended, so the pairing exists only in this arm.
            Case BusinessRulesTypeEnum.brtPeerGroupRecalculations : Return RecalculatePeergroupPricing
            ' The woman and child pending ID proof values are two separate keys, on this arm and
            ' three lines below. The member on this arm must keep its declared spelling.
            Case BusinessRulesTypeEnum.brtPendinfIdProofValueWoman : Return PendingIdProofValueWoman
            Case BusinessRulesTypeEnum.brtPendingDisqualificationDays : Return PendingDisqualificationDays
            Case BusinessRulesTypeEnum.brtPendingDisqualificationFormula : Return PendingDisqualificationFormula
            Case BusinessRulesTypeEnum.brtPendingIdProofValueChild : Return PendingIdProofValueChild
            Case BusinessRulesTypeEnum.brtPendingResidencyProof : Return PendingResidencyProofValue
            Case BusinessRulesTypeEnum.brtPhysicallyPresent : Return PhysicallyPresent
            Case BusinessRulesTypeEnum.brtPrimaryAgency : Return PrimaryAgency
            Case BusinessRulesTypeEnum.brtPrintAgencyClinicInfoInChecks : Return PrintAgencyClinicInfoInChecks
            Case BusinessRulesTypeEnum.brtPrintBreastpumpRelease : Return PrintBreastpumpRelease
            Case BusinessRulesTypeEnum.brtPriceSurveyByUPC : Return PriceSurveyByUPC
            ' The Process members map to constants with the shorter Proc prefix, such as
            ' brtProcessMemberPurges returning ProcMemberPurges. The same holds for the next five
            ' arms.
            Case BusinessRulesTypeEnum.brtProcessMemberAdjustments : Return ProcMemberAdjustments
            Case BusinessRulesTypeEnum.brtProcessMemberArchives : Return ProcMemberArchives
            Case BusinessRulesTypeEnum.brtProcessMemberPurges : Return ProcMemberPurges
            Case BusinessRulesTypeEnum.brtProcessPeerGroupFITypePriceHist : Return ProcPeerGroupFITypePriceHist
            Case BusinessRulesTypeEnum.brtProcessPendingDisqualifications : Return ProcPendingDisqualifications
            Case BusinessRulesTypeEnum.brtProcessSanctionPoints : Return ProcSanctionPoints
            Case BusinessRulesTypeEnum.brtReApplyBankExceptions : Return ReApplyBankExceptions
            Case BusinessRulesTypeEnum.brtReferBFCounselor : Return ReferBFCounselor
            Case BusinessRulesTypeEnum.brtReferralLocalExtAgency : Return ReferralLocalExtAgency
            Case BusinessRulesTypeEnum.brtReferralsPerDay : Return ReferralsPerDay
            Case BusinessRulesTypeEnum.brtReInstateVendorProcess : Return ReInstateVendorProc
            Case BusinessRulesTypeEnum.brtReprintStolenChecks : Return ReprintStolen
            Case BusinessRulesTypeEnum.brtReportHeading : Return ReportHeading
            ' RequireBlood, the blood requirement when not physically present on the next arm, and
            ' the PhysicallyPresent arm above are three independent keys. The function does not
            ' derive one from another.
            Case BusinessRulesTypeEnum.brtRequireBlood : Return RequireBlood
            Case BusinessRulesTypeEnum.brtRequireBloodIfNotPhysicallyPresent : Return RequiredBloodIfNotPhysicallyPresent
            Case BusinessRulesTypeEnum.brtRequireHtWt : Return HtWtRequired
            Case BusinessRulesTypeEnum.brtResetAdjEligibility : Return ResetAdjEligibility
            Case BusinessRulesTypeEnum.brtRunVendorProcesses : Return RunVendorProcess
            Case BusinessRulesTypeEnum.brtSaveDupDemographics : Return SaveDupDemographics
            Case BusinessRulesTypeEnum.brtSaveVendorLetters : Return SaveVendorLetters
            Case BusinessRulesTypeEnum.btrScanAllowMultiAssign : Return ScanAllowMultiAssign
            Case BusinessRulesTypeEnum.brtScreenAfterPrescreen : Return ScreenAfterPrescreen
            Case BusinessRulesTypeEnum.brtSendReceiveExternalFiles : Return SendReceiveExternalFiles
            ' The service site length has its own key, separate from the agency site length near
            ' the top.
            Case BusinessRulesTypeEnum.brtServiceSiteLength : Return ServiceSiteLength
            Case BusinessRulesTypeEnum.btrSetStartDateToDOB : Return SetStartDateToDOB
            Case BusinessRulesTypeEnum.brtShowCertificationHistory : Return CLN_ShowCertificationHistory
            Case BusinessRulesTypeEnum.btrShowClinicNameInTitle : Return ShowClinicNameInTitle
            Case BusinessRulesTypeEnum.brtShowDuplicateParticipant : Return ShowDupParticipant
            Case BusinessRulesTypeEnum.brtShowTerminationInfo : Return ShowTerminationInformation
            Case BusinessRulesTypeEnum.btrShowWICCatWithRiskFactors : Return ShowWICCatWithRiskFactors
            Case BusinessRulesTypeEnum.brtStampLength : Return StampNumberLength
            Case BusinessRulesTypeEnum.brtStateOfficeAgency : Return StateOfficeAgency
            Case BusinessRulesTypeEnum.brtStateOfficeClinic : Return StateOfficeClinic
            ' The substitution settings for children, women and two infant groups each have their
            ' own upper-case constant. The function does not group them or share a key between
            ' them.
            Case BusinessRulesTypeEnum.brtSubstitutionChildrenLMcf : Return SUBSTITUTION_CHILDREN_LMCF
            Case BusinessRulesTypeEnum.brtSubstitutionInfants1LMcf : Return SUBSTITUTION_INFANTS_1LMCF
            Case BusinessRulesTypeEnum.brtSubstitutionInfants245LMcf : Return SUBSTITUTION_INFANTS_245LMCF
            Case BusinessRulesTypeEnum.brtSubstitutionWomenLMcf : Return SUBSTITUTION_WOMEN_LMCF
            Case BusinessRulesTypeEnum.brtTabletModel : Return TabletModel
            Case BusinessRulesTypeEnum.brtTimeBetweenWebRetries : Return MIMETOTimeBetweenWebRetries
            Case BusinessRulesTypeEnum.brtTransit : Return TRANSIT
            Case BusinessRulesTypeEnum.brtUseCostContainmentOfOver50Vendors : Return UseCostContainmentOfOver50Vendors
            Case BusinessRulesTypeEnum.brtUseCrystalReportCheckLayout : Return CLNUseCrystalReportCheckLayout
            Case BusinessRulesTypeEnum.brtUseHttpsDuringDatasync : Return UseHttpsDuringDatasync
            Case BusinessRulesTypeEnum.brtUseLocalMIMETOServer : Return UseLocalMIMETOServer
            Case BusinessRulesTypeEnum.brtUseStatewidePricing : Return UseStatewidePricing
            ' The maximum and minimum user ID lengths are separate keys. No relation between them
            ' is enforced here.
            Case BusinessRulesTypeEnum.brtUserIdMaxLength : Return UserIdMaxLength
            Case BusinessRulesTypeEnum.brtUserIdMinLength : Return UserIdMinLength
            Case BusinessRulesTypeEnum.brtVendorGeoAreaGroupingMode : Return VendorGeoAreaGroupingMode
            ' The vendor ID length and the vendor ID assignment method are unrelated keys. Their
            ' "Id" and "ID" spellings differ only in case, which identifiers ignore.
            Case BusinessRulesTypeEnum.brtVendorIdLength : Return VendorIdLength
            Case BusinessRulesTypeEnum.brtVendorIDAssignmentMethod : Return VendorIDAssignmentMethod
            Case BusinessRulesTypeEnum.btrVENAIsRequired : Return VENAIsRequired
            Case BusinessRulesTypeEnum.brtVNDRSanctionLimit : Return VNDRSanctionLimit
            ' The VOC allowed and VOC track print flags are separate keys, and separate again from
            ' the days-valid settings for VOC above.
            Case BusinessRulesTypeEnum.btrVOCAllowed : Return VOCAllowed
            Case BusinessRulesTypeEnum.btrVOCTrackPrint : Return VOCTrackPrint
            Case BusinessRulesTypeEnum.brtVouchersPerPeriod : Return VouchersPerPeriod
            ' The last five members carry neither the brt nor the btr prefix. They are matched by
            ' their declared names like every other arm.
            Case BusinessRulesTypeEnum.ComplianceBuyEBT : Return VNDR_COMPBUY_FI_ENABLE_DELIVERYTYPE_EBT
            ' The EBT offline member has no prefix and maps to an upper-case constant. It is
            ' matched by its declared name, like every other arm.
            Case BusinessRulesTypeEnum.EBTOffline : Return EBT_OFFLINE
            ' The two-line Case form used from here on behaves exactly like the single-line "Case
            ' x : Return y" form above.
            Case BusinessRulesTypeEnum.BatchIssuanceLdtuLookAheadDays
                ' The batch issuance look-ahead days and the flag for using batch issuance on the
                ' next arm are independent keys. Asking for one does not check or return the
                ' other.
                Return BATCH_ISSUANCE_LDTU_LOOK_AHEAD_DAYS
            Case BusinessRulesTypeEnum.UsesBatchIssuance
                Return USES_BATCH_ISSUANCE
            ' The primary cardholder age limit is the last mapped arm. Any other value goes on to
            ' Case Else and throws.
            Case BusinessRulesTypeEnum.PrimaryCardholderAgeLimit
                Return PRIMARY_CARDHOLDER_AGE_LIMIT
            ' Any value without an arm above lands here. That includes an enum member added later
            ' and an integer cast to BusinessRulesTypeEnum that names no member. A new rule kind
            ' therefore needs a matching Case here, or every lookup of it fails at run time rather
            ' than at compile time. The thrown type is the base System.Exception, so a caller that
            ' catches only ArgumentException or InvalidOperationException will not intercept it;
            ' only a Catch of Exception, or one with no type, does.
            Case Else : Throw New Exception("Unknown Category")
        End Select
    End Function

#End Region

End Class
