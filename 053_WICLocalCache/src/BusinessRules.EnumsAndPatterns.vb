' Maps numeric business-rule identifiers to enum members and reads a few of those rules through
' GetBusinessRule, turning their stored text into typed values. It also builds regular-expression
' patterns and length limits for front-end input checks. Several patterns splice in lengths from
' other rule getters such as GetStampLength and GetVendorIdLength, so a pattern reflects the rule
' value at the moment it is requested. The fiscal-year helpers treat October as the first month.
' GetDaysVocValid routes a participant status code to the matching per-status getter.
Imports WIC.Common
Partial Public Class BusinessRules


#Region "Local Variables"

#End Region

#Region "Properties"

#End Region

#Region "Enums"

    ''' <summary>
    ''' Each member's integer is the identifier passed to GetBusinessRule, so the value, not the
    ''' name, decides which stored rule is read. The numbering has gaps, so a new member needs an
    ''' unused number, and changing an existing value redirects every lookup that uses it. The names
    ''' carry btr, brt or no prefix and are used as they stand.
    ''' </summary>
    Public Enum BusinessRulesTypeEnum As Integer
        btrDspChildrenUnder5ChecksNotEligibleMsgs = 1
        btrNameCharsMaxNumber = 2
        btrEmphasizeMarkedLostStolenShecksOnChecksHistoryTab = 3
        btrCreateGeneralNoteWhenMailingChecks = 4
        btrScanAllowMultiAssign = 5
        btrVENAIsRequired = 6
        btrShowWICCatWithRiskFactors = 7
        btrSetStartDateToDOB = 8
        btrCPAFollowupRequireIssuanceFreqOnly = 9
        btrAutoWICCategory = 10
        btrShowClinicNameInTitle = 11
        btrGenerateIDAlert = 12
        btrVOCTrackPrint = 13
        btrVOCAllowed = 14
        brtShowDuplicateParticipant = 15
        brtCertDateInList = 16
        brtShowTerminationInfo = 17
        brtOnSiteGroupDisplayMode = 18
        brtStateOfficeAgency = 19
        brtStateOfficeClinic = 20
        brtMaximumChildAge = 21
        brtMinimumWomanAge = 22
        brtMaximumWomanAge = 23
        brtDaysVocValidForInfant = 24
        brtDaysVocValidForPregnant = 25
        brtDaysVocValidForChild = 26
        brtDaysVocValidForBreastfeeding = 27
        brtDaysVocValidForNonBreastfeeding = 28
        brtHealthNoteSortOrder = 29
        brtNoSubjectiveInSOAP = 35
        brtAddEducationToSOAP = 36
        brtAddAnalysisToSOAP = 37
        brtAddPlanToSOAP = 38
        brtExcludeSubjective = 39
        brtIncomeViewFreq = 40
        brtEnableCopyIncome = 41
        brtInfantBloodWork = 44
        brtCaptureMedicalHome = 45
        brtHospitalDischargeDateRequired = 46
        brtEducationContactForChecks = 48
        brtCaptureTribe = 49
        brtReferralLocalExtAgency = 50
        brtReferralsPerDay = 51
        brtAssignRisk = 52
        brtDeleteEdContact = 53
        brtScreenAfterPrescreen = 54
        brtSaveDupDemographics = 55
        brtReferBFCounselor = 56
        brt1yearInfantCert = 57
        brtEndCertWeekend = 58
        brtCertEndOfMonth = 59
        brtChildCertLength = 60
        brtPhysicallyPresent = 61
        brtRequireBlood = 62
        brtCheckCertification = 63
        brtRequireHtWt = 64
        brtRequireBloodIfNotPhysicallyPresent = 65
        brtBWRequireNote = 66
        brtBWIssuanceLimit = 67
        brtReportHeading = 82
        brtVendorIdLength = 83
        brtStampLength = 86
        brtOtherWICProgramsServed = 87
        brtFormulaWholesalerEnabled = 88
        brtPrimaryAgency = 89
        brtSaveVendorLetters = 90
        brtComplaint = 91
        brtCaseloadservicesite = 93
        brtFiscalYearEnd = 94
        brtClinicEnableRegisterToVoteInfantsChildren = 95
        brtVendorIDAssignmentMethod = 96
        brtIncludeCaseCounts = 97
        brtIncludeHighRiskData = 98
        brtIncludeCaseloadUnduplicatedTables = 99
        brtIncludeDualEnrollmentTables = 100
        brtIncludeParticipantFormula = 101
        brtIncludeRedemptionTables = 102
        brtIncludeCaseloadProjection = 103
        brtIncludeCDCFiles = 104
        brtIncludeBankReconciliation = 105
        brtIncludeFinancialReports = 106
        brtIncludeHighRiskReports = 107
        brtIncludeNutritionReports = 108
        brtIncludeFoodInstrumentReports = 110
        brtIncludeOperationalReports = 111
        brtIncludeVendorReports = 112
        brtIncludeOptionalCaseloadReports = 113
        brtIncludeOptionalNutritionReports = 114
        brtIncludeOptionalEnrollmentReports = 115
        brtIncludeOptionalFoodInstrumentReports = 116
        brtIncludeOptionalOperationReports = 117
        brtIncludeOptionalVendorReports = 119
        brtEOD3MonthRollingAvNbrStdDeviations = 120
        brtEOD3MonthRollingAvgVarianceMethod = 121
        brtThreeMonthRollingAverageDeviations = 122
        brtEOD3MonthRollingAvg = 123
        brtProcessSanctionPoints = 124
        brtProcessPendingDisqualifications = 125
        brtProcessPeerGroupFITypePriceHist = 126
        brtProcessMemberAdjustments = 128
        brtProcessMemberArchives = 129
        brtProcessMemberPurges = 130
        brtBankingPaidFileImport = 132
        brtSendReceiveExternalFiles = 133
        brtBankingPriceFileExport = 134
        brtBankingStampFileExport = 135
        brtBankingVendorFileExport = 136
        brtBankingIssuanceFileExport = 137
        brtBankingStopPayFileExport = 138
        brtVendorFileExport = 139
        brtExtDualParticipation = 140
        brtRunVendorProcesses = 141
        brtReInstateVendorProcess = 142
        brtBankingStateCode = 143
        brtReApplyBankExceptions = 144
        brtMinimumNumberOfContacts = 147
        brtMaxDaysQuarterPackageChild = 148
        brtMaxDaysHalfPackageChild = 149
        brtMaxDaysThreeQuarterPackageChild = 150
        brtMaxDaysQuarterPackageBreastfeeding = 151
        brtMaxDaysHalfPackageBreastfeeding = 152
        brtMaxDaysThreeQuarterPackageBreastfeeding = 153
        brtMaxDaysQuarterPackagePregnant = 154
        brtMaxDaysHalfPackagePregnant = 155
        brtMaxDaysThreeQuarterPackagePregnant = 156
        brtMaxDaysQuarterPackageNonBreastfeeding = 157
        brtMaxDaysHalfPackageNonBreastfeeding = 158
        brtMaxDaysThreeQuarterPackageNonBreastfeeding = 159
        brtMaxDaysHalfPackageInfant = 160
        brtMaxDaysThreeQuarterPackageInfant = 161
        brtReprintStolenChecks = 162
        brtComplianceBuy = 163
        brtOnus = 164
        brtTransit = 165
        brtComplianceBuyChecksReturned = 166
        brtClinicCaseload = 167
        brtAgencySiteLength = 168
        brtPeerGroupRecalculations = 169
        brtCertLimitWithPendingIdProof = 171
        brtCertLimitWithPendingResidencyProof = 172
        brtDeliverySystemTypeCheck = 173
        brtDeliverySystemTypeVoucher = 174
        brtDeliverySystemTypeDistributionList = 175
        brtDeliverySystemTypeEBT = 176
        brtAutoAddBreastfeedingItems = 177
        brtPendingIdProofValueChild = 178
        brtPendinfIdProofValueWoman = 179
        brtPendingResidencyProof = 180
        brtPendingDisqualificationFormula = 181
        brtPendingDisqualificationDays = 182
        brtVouchersPerPeriod = 183
        brtCheckOverlayId = 184
        brtClientAdjEligibility = 185
        brtResetAdjEligibility = 186
        brtDefaultPackageInfant = 189
        brtDefaultPackageChild = 190
        brtDefaultPackageBreastFeeding = 191
        brtDefaultPackageNonBreastFeeding = 192
        brtDefaultPackagePregnant = 193
        brtFIExpirationDays = 194
        brtPasswordResetValue = 196
        brtPasswordDaysValue = 197
        brtNoteSortOrder = 198
        brtBloodworkNeededBefore1stBirthday = 199
        brtPriceSurveyByUPC = 200
        brtCommunicateParticipantsExternally = 202
        brtLogonOnlyValidExternally = 204
        brtUseCostContainmentOfOver50Vendors = 205
        brtDayToCalculateOver50VendorPrices = 206
        brtUseHttpsDuringDatasync = 207
        brtEODCostContainmentOnlyUses3MonthAvg = 208
        brtIsEODExportingVelvirexDataWarehouseFiles = 209
        brtIsExternalSearchEnabled = 210
        brtExternalIDName = 211
        brtIsRaceButtonEnabledOnPrescreen = 212
        brtExternalSystemState = 213
        brtDatasyncIncludesExternalID = 214
        brtIsExternalUpdatesEnabled = 215
        brtIsEnableNewDirectDistribution = 216
        brtUserIdMinLength = 217
        brtUserIdMaxLength = 218
        brtEODBankUsesCSCFileFormat = 219
        brtBankAccountNumLength = 220
        brtUseStatewidePricing = 221
        brtIncludeCheckDigit = 222
        brtFoodPackageImplementationDate = 223
        brtIneligibleReportDateRangeEnable = 224
        brtAppointmentConfirmedDialogEnabled = 225
        brtDisplayClassesInMissedAppointmentFollowup = 227
        brtAppointmentWeekViewEnabled = 228
        brtAppointmentReminderEmailEnabled = 229
        brtAppointmentReminderLogDetailsEnabled = 230
        brtAllowFarmersMarketVendors = 232
        brtTabletModel = 233
        brtCanVendorScan = 234
        brtCertNoticeAutomaticPrint = 235
        brtMonthEndInclStateDefinedReports = 236
        brtCLNRemoveDefaultRace = 237
        brtCLNMedicalUpdateLabel = 238
        brtCLNSOAPIsRequired = 239
        brtCLNNutritionEducationIsRequired = 240
        brtCLNDefaultStaffID = 241
        brtHideMedicaidID = 242
        brtClnCaptureStaffSignature = 243
        brtIncludeGrantees = 244
        brtGranteeName = 245
        brtHideSSN = 246
        brtDaysAllowIncomeCopy = 247
        brtDaysAllowResidencyCopy = 248
        brtEnableCopyResidency = 249
        brtHidePrePregnancyHeight = 250
        brtCLN_SuppressBirthDataOnGrowthGrid = 251
        brtCLN_AllowUnknownBirthHtWt = 252
        brtCLN_AllowUnknownHtWt = 253
        brtCollectMaterialGiven = 254
        brtIncludeNotesSubject = 255
        brtShowCertificationHistory = 256
        brtCLN_EnableCheckImagePreview = 257
        brtCLN_CVBPrintNotToExceed = 258
        brtPrintBreastpumpRelease = 259
        brtEBTConnectionTimeout = 260
        brtEBTAgencyBIN = 261
        brtBMIGrowthGridMin = 263
        brtBMIGrowthGridMax = 264
        brtBMIGrowthGridInterval = 265
        brtVNDRSanctionLimit = 266
        brtChequePrinterNameTrayOverride = 267
        brtServiceSiteLength = 268
        brtVendorGeoAreaGroupingMode = 269
        brtCLNAllowPendingProofResidency = 270
        brtCLNAllowPendingProofId = 271
        brtCLNAllowPendingProofIncome = 272
        brtUseLocalMIMETOServer = 273
        brtNumberOfWebRetries = 274
        brtTimeBetweenWebRetries = 275
        brtBankEx_AllowPostToVoidedFI = 276
        brtMaxSearchRowsReturned = 277
        brtCLNAllowFutureBenefitsWithinDays = 278
        brtCLN_InitialContactTypeDefault = 279
        brtDirectShipPrintOrder = 280
        brtDirectShipPrintReceipt = 281
        brtCreateMCAs = 282
        brtInfantMCADueInMonths = 283
        brtDD_EnableInternalInventory = 284
        brtDD_EnableQuickBooks = 285
        brtCLN_PromptForPFDTUAdjustment = 286
        brtIncludeDirectDistributionEODReports = 287
        brtIncludeDirectDistributionEOMReports = 288
        brtCLN_BenefitsStartOnFirstDayOfMonth = 289
        brtCLN_CreateInitialMonthToMonthBenefit = 290
        brtCLN_SuggestLastBenefitForChildren = 291
        brtCLN_AllowDelayBloodwork = 292
        brtPrintAgencyClinicInfoInChecks = 293
        brtUseCrystalReportCheckLayout = 294
        brtGestationalDiabetesReminder = 295
        brtSubstitutionWomenLMcf = 296
        brtSubstitutionChildrenLMcf = 297
        brtSubstitutionInfants1LMcf = 298
        brtSubstitutionInfants245LMcf = 299
        brtInfantCertLength = 300
        brtInfantReCertBefore1stBirthday = 301
        ''' <summary>
        ''' These members share their names with the Shared functions below that read them, so
        ''' inside the class the enum member is reached through BusinessRulesTypeEnum, e.g.
        ''' BusinessRulesTypeEnum.BatchIssuanceLdtuLookAheadDays is 303.
        ''' </summary>
        UsesBatchIssuance = 302
        BatchIssuanceLdtuLookAheadDays = 303
        PrimaryCardholderAgeLimit = 304
        EBTOffline = 305
        ComplianceBuyEBT = 306
    End Enum

    ''' <summary>
    ''' The last two names are aliases: CertEligEffDate equals cdtEffectiveDate (0) and
    ''' CertStartDate equals cdtStartDate (1), so comparisons treat each pair as one value.
    ''' </summary>
    Public Enum CertDateTypeEnum As Integer
        cdtEffectiveDate = 0
        cdtStartDate = 1
        CertEligEffDate = cdtEffectiveDate
        CertStartDate = cdtStartDate
    End Enum

    Public Enum HealthNoteSortOrderEnum As Integer
        hnChronological = 0
        hnReverse = 1
    End Enum

    ''' <summary>
    ''' Each value equals the number of such periods in a year, e.g. 52000 a year is 1000 per WEEKLY
    ''' period. The upper-case names are aliases with the same values.
    ''' </summary>
    Public Enum IncomeViewFrequencyEnum As Integer
        ivfYearlyIncomeFrequency = 1
        ivfMonthlyIncomeFrequency = 12
        ivfWeeklyIncomeFrequency = 52
        YEARLY = ivfYearlyIncomeFrequency
        MONTHLY = ivfMonthlyIncomeFrequency
        WEEKLY = ivfWeeklyIncomeFrequency
    End Enum

    ''' <summary>
    ''' The aliases reuse existing values: AllPotentialGroupMembers is 0 like
    ''' osdmOldestHouseholdMember, and CrossClinicPotentialGroupMembers is 1 like
    ''' osdmAllHouseholdMembers.
    ''' </summary>
    Public Enum OnSiteDisplayModeEnum As Integer
        osdmOldestHouseholdMember = 0
        osdmAllHouseholdMembers = 1
        AllPotentialGroupMembers = osdmOldestHouseholdMember
        CrossClinicPotentialGroupMembers = osdmAllHouseholdMembers
    End Enum

    ''' <summary>
    ''' KeepStampNumber is an alias of UseStampNumber (both 1); numbering starts at 1, so an Integer
    ''' left at 0 matches no member.
    ''' </summary>
    Public Enum VendorIDAssignmentMethodEnum As Integer
        UseStampNumber = 1
        UseSequenceNumber = 2
        KeepStampNumber = UseStampNumber
    End Enum

#End Region

#Region "Methods"

    ''' <summary>
    ''' Reads rule 303 starting from 20, so stored text that Integer.TryParse rejects ("", "abc",
    ''' "12.5") still yields 20, while "35" yields 35. Exceptions from the lookup are not caught and
    ''' reach the caller after the Finally block.
    ''' </summary>
    Public Shared Function BatchIssuanceLdtuLookAheadDays() As Integer

        Dim businessRuleValue As Integer = 20 '// default value
        Dim stateBusinessRuleObj As StateBusinessRule = Nothing
        Try
            stateBusinessRuleObj = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.BatchIssuanceLdtuLookAheadDays)
            Dim parsedValue As Integer
            If Integer.TryParse(stateBusinessRuleObj.Value, parsedValue) Then businessRuleValue = parsedValue
        Finally
            ' Clears only the local reference; the result is already held in businessRuleValue, so
            ' this does not affect what is returned.
            If Not stateBusinessRuleObj Is Nothing Then stateBusinessRuleObj = Nothing
        End Try
        Return businessRuleValue

    End Function

    ''' <summary>
    ''' The initial True is replaced by whatever ConvertStringToBoolean returns for the stored text.
    ''' Exceptions from the lookup or the conversion propagate, and the Finally block runs before
    ''' the value is returned.
    ''' </summary>
    Public Shared Function PrimaryCardholderAgeLimit() As Boolean

        Dim businessRuleValue As Boolean = True '// default value
        Dim stateBusinessRuleObj As StateBusinessRule = Nothing
        Try
            stateBusinessRuleObj = BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.PrimaryCardholderAgeLimit)
            businessRuleValue = ConvertStringToBoolean(stateBusinessRuleObj.Value)
            Return businessRuleValue
        Finally
            If Not stateBusinessRuleObj Is Nothing Then stateBusinessRuleObj = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Same read-and-convert sequence for rule 305, called through the fully qualified
    ''' GetBusinessRule. The bare Throw rethrows with the original stack trace, so the caller sees
    ''' the same exception as it would without the handler.
    ''' </summary>
    Public Shared Function EBTOffline() As Boolean

        Dim businessRuleValue As Boolean
        Dim stateBusinessRuleObj As StateBusinessRule = Nothing
        Try
            stateBusinessRuleObj = Wic.LocalCache.BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.EBTOffline)
            businessRuleValue = ConvertStringToBoolean(stateBusinessRuleObj.Value)
            Return businessRuleValue
        Catch ex As Exception
            Throw
        Finally
            If Not stateBusinessRuleObj Is Nothing Then stateBusinessRuleObj = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same sequence as EBTOffline, for rule 306.
    ''' </summary>
    Public Shared Function ComplianceBuyEBT() As Boolean

        Dim businessRuleValue As Boolean
        Dim stateBusinessRuleObj As StateBusinessRule = Nothing
        Try
            stateBusinessRuleObj = Wic.LocalCache.BusinessRules.GetBusinessRule(BusinessRulesTypeEnum.ComplianceBuyEBT)
            businessRuleValue = ConvertStringToBoolean(stateBusinessRuleObj.Value)
            Return businessRuleValue
        Catch ex As Exception
            Throw
        Finally
            If Not stateBusinessRuleObj Is Nothing Then stateBusinessRuleObj = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Month 10 is October. GetFederalFiscalYear hard-codes the same 10 instead of calling this, so
    ''' a change here must be repeated there.
    ''' </summary>
    Public Shared Function GetFederalFiscalYearStartMonth() As Integer

        Return 10

    End Function

    ''' <summary>
    ''' Compares the status text with the Enums.WicStatusCode members and delegates to the
    ''' per-status rule getter. Any value that matches none of the five throws an Exception whose
    ''' message includes that value.
    ''' </summary>
    Public Shared Function GetDaysVocValid(ByVal WicStatus As String) As Integer

        Select Case WicStatus

            Case Enums.WicStatusCode.Child
                Return GetDaysVocValidForChild()
            Case Enums.WicStatusCode.BreastFeeding
                Return GetDaysVocValidForBreastfeeding()
            Case Enums.WicStatusCode.Infant
                Return GetDaysVocValidForInfant()
            Case Enums.WicStatusCode.NonBreastFeeding
                Return GetDaysVocValidForNonBreastfeeding()
            Case Enums.WicStatusCode.Pregnant
                Return GetDaysVocValidForPregnant()
            Case Else
                Throw New Exception("Invalid WicStatus: " & WicStatus)
        End Select

    End Function

    Public Shared Function GetStateProfileCd() As String

        Dim stateProfileDataView As New DataView
        Dim stateProfileCode As String = ""

        Try

            Dim Ref As LocalReferenceData = New LocalReferenceData()
            ' Loads the StateProfile view; the code is taken from the first column of its first
            ' row.
            stateProfileDataView = Ref.GetDataView(LocalReferenceData.TableEnum.StateProfile, False, True)

            ' An empty view makes Item(0) throw, and a DBNull cell fails the implicit string
            ' conversion. Both are caught below like any other failure, so the method returns the
            ' empty string it started with.
            stateProfileCode = stateProfileDataView.Item(0).Row.Item(0)

        Catch ex As Exception
            ' MsgBox blocks until the user dismisses it; only then does the caller receive the
            ' empty result.
            MsgBox(ex.ToString())
        End Try

        Return stateProfileCode

    End Function



    '**********************************************************
    '* This section converts the state's backend business     *
    '* rules into rules for the front end.                    *
    '**********************************************************
    Public Shared Function GetStampNumberPattern() As String

        ' With a stamp length of 8 this gives ^([0-9]{0,8})$, which accepts "" through "12345678"
        ' but rejects nine digits or any letter. The lower bound of 0 lets empty input pass.
        Dim Pattern As String = "^([0-9]{0," & GetStampLength() & "})$"
        Return Pattern

    End Function
    Public Shared Function GetStampNumberFilterList(ByVal Input As String) As List(Of String)

        ' Calls PermuteString with "" and "0" and the stamp length; GetVendorIDFilterList uses the
        ' same call shape with "P" in place of "" and its own length choice.
        Return Wic.Common.Utilities.PermuteString(Input, "", "0", GetStampLength())

    End Function
    Public Shared Function GetStampNumberFilterString(ByVal Input As String) As String

        Return Wic.Common.Utilities.BuildStringFilter(GetStampNumberFilterList(Input))

    End Function
    Public Shared Function GetVendorIDPattern() As String

        ' Accepts either an upper-case P followed by up to five digits or plain digits up to the
        ' vendor-ID length. With a length of 6, "P12345" and "123456" match, while "P123456" and
        ' "p123" do not.
        Dim Pattern As String = "^(P[0-9]{0,5}|[0-9]{0," & GetVendorIdLength() & "})$"
        Return Pattern

    End Function
    Public Shared Function GetVendorIDFilterList(ByVal Input As String) As List(Of String)

        ' Input that begins with an upper-case P switches the limit to 6, the P plus the five
        ' digits the pattern allows. Nothing, empty text or any other first character keeps the
        ' configured length.
        Dim VendorLength As Integer = GetVendorIdLength()
        If (Not String.IsNullOrEmpty(Input)) Then
            If (Input.StartsWith("P")) Then
                VendorLength = 6
            End If
        End If

        Return Wic.Common.Utilities.PermuteString(Input, "P", "0", VendorLength)

    End Function
    Public Shared Function GetVendorIDFilterString(ByVal Input As String) As String

        Return Wic.Common.Utilities.BuildStringFilter(GetVendorIDFilterList(Input))

    End Function
    Public Shared Function GetUNCPattern() As String

        ' Allows an optional prefix of one letter, a letter and colon, or one backslash, then any
        ' run of characters except < > : / | ? * and the double quote added with Chr(34). For
        ' C:\Data\a.txt the one-letter prefix leaves a colon in the tail and fails, so the regex
        ' retries with the letter-colon prefix and matches. A second colon always fails because
        ' the tail excludes colons.
        Return "^(([A-Za-z]|[A-Za-z]:|\\){0,1})(?>(([^<>:/\|\?\*" + Chr(34) + "])*))$"

    End Function
    Public Shared Function GetPersonFirstNameLength() As Integer

        ' A fixed limit, not a business rule; the first-name pattern splices it into its
        ' quantifier.
        Return 20

    End Function
    Public Shared Function GetPersonLastNameLength() As Integer

        Return 25

    End Function
    Public Shared Function GetPersonFirstNamePattern() As String

        ' Allows letters, hyphen, comma, period, apostrophe and space (\x20), up to 20 characters.
        ' Hyphenated or apostrophised names match; digits and letters outside A–Z do not.
        Return "^[A-Za-z\-,\.'\x20]{0," & GetPersonFirstNameLength() & "}$"

    End Function
    Public Shared Function GetPersonLastNamePattern() As String

        ' Same character set as the first-name pattern, with the 25-character last-name limit.
        Return "^[A-Za-z\-,\.'\x20]{0," & GetPersonLastNameLength() & "}$"

    End Function
    Public Shared Function GetPersonMiddleInitialPattern() As String

        ' Zero or one letter, so a blank middle initial passes.
        Return "^[A-Za-z]{0,1}$"

    End Function
    Public Shared Function GetAlphabetOnlyPattern() As String

        ' Letters and spaces only; the * quantifier also accepts the empty string, and tabs are
        ' rejected.
        Return "^[A-Za-z\x20]*$"

    End Function
    Public Shared Function GetNumericOnlyPattern() As String

        ' Digits only, with the empty string accepted.
        Return "^[0-9]*$"

    End Function
    Public Shared Function GetUserIdPattern() As String

        ' The lower bound is 0, so GetUserIdMinLength is not enforced by this pattern.
        Return "^[A-Za-z0-9]{0," & GetUserIdMaxLength() & "}$"

    End Function
    Public Shared Function GetEmailPattern() As String

        ' this is simple (but not strict) validation
        Return "^[^@]*?[@]{0,1}[A-Za-z0-9\-\.]*?$"

    End Function
    Public Shared Function GetPasswordMinLength() As Integer

        ' This minimum is not part of GetPasswordPattern, whose lower bound is 0.
        Return 6

    End Function
    Public Shared Function GetPasswordMaxLength() As Integer

        Return 16

    End Function
    Public Shared Function GetPasswordPattern() As String

        ' Rejects any space or tab and caps the length at 16; other characters, such as a newline,
        ' are allowed by the negated class.
        Return "^[^\x20\t]{0," & GetPasswordMaxLength() & "}$"

    End Function
    ''' <summary>
    ''' Months 10–12 return the date's own year and months 1–9 return the previous year as text. For
    ''' example, 2023-11-05 gives "2023" and 2024-03-01 also gives "2023".
    ''' </summary>
    Public Shared Function GetFederalFiscalYear(ByVal valueDateTime As DateTime) As String

        Dim fiscalYear As String = ""

        ' Note, in the VB, January is month = 1

        If Month(valueDateTime) < 10 Then
            fiscalYear = CStr(Year(valueDateTime) - 1)
        ElseIf Month(valueDateTime) >= 10 Then
            fiscalYear = Year(valueDateTime)
        Else
            fiscalYear = ""
        End If

        Return fiscalYear

    End Function


#End Region

End Class
