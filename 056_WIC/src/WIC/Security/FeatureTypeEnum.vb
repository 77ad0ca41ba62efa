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
    ' Vendor
    ftVendor_LogApplication = 2
    ftVendor_Complaint = 3
    ftVendor_ComplianceBuy = 4
    ftVendor_ComplianceBuyReturned = 5
    ftVendor_ApplicationWizard = 6
    ftVendor_Termination = 8
    ftVendor_MonitoringVisit = 9
    ftVendor_StampReplacement = 10
    ftVendor_LetterSent = 12
    ftVendor_ViolationFound = 13
    ftVendor_SanctionAssessed = 14
    ftVendor_VendorDenial = 15
    ftVendor_StampIssuance = 16
    ftVendor_SignaturePageReturned = 17
    ftVendor_ApprovedChecks = 18
    ftVendor_SpecialTraining = 19
    ftVendor_ApprovedChecksAdjustedPay = 21
    ftVendor_NotApprovedChecks = 22
    ftVendor_Hearing = 23
    ftVendor_Disqualification = 25
    ftVendor_FinesCollected = 26
    ftVendor_FirstDenyLetterReturned = 27
    ftVendor_RescheduledHearingDate = 28
    ftVendor_ComplaintResolved = 29
    ftVendor_SecondDenyLetterReturned = 30
    ftVendor_AnnualTrainingScheduled = 31
    ftVendor_AnnualTrainingAttended = 32
    ftVendor_NewVendorTrainingScheduled = 35
    ftVendor_NewVendorTrainingAttended = 36
    ftVendor_StampReturned = 37
    ftVendor_Probation = 38
    ftVendor_SpecialTrainingAttended = 39
    ftVendor_TerminateStamp = 46
    ftVendor_Reinstate = 48
    ftVendor_Telephone = 51
    ftVendor_NewVendorAuthorization = 52
    ftVendor_TerminationFollowup = 56

    ' Clinic
    ftClinic_GeneralClientInformation = 101
    ftClinic_Appointments = 102
    ftClinic_Household = 103
    ftClinic_Demographics = 104
    ftClinic_OnsiteGroup = 105
    ftClinic_CheckIssuance = 106
    ftClinic_CPAAlerts = 107
    ftClinic_Alerts = 108
    ftClinic_Prescreening = 109
    ftClinic_ParticipantTransferHistory = 110
    ftClinic_BreastpumpMgmt = 111
    ftClinic_WaitingList = 112
    ftClinic_TransferParticipant = 113
    ftClinic_Certification = 114
    ftClinic_RiskFactors = 115
    ftClinic_VOCCertification = 116
    ftClinic_SOAP = 117
    ftClinic_BreastFeeding = 118
    ftClinic_General = 119
    ftClinic_IncomeHistory = 120
    ftClinic_HeightWeightBlood = 121
    ftClinic_Immunizations = 122
    ftClinic_Referrals = 123
    ftClinic_VENA = 124
    ftClinic_Nutrition = 125
    ftClinic_FoodPrescriptions = 126
    ftClinic_HealthInformation = 127
    ftClinic_ProtectedAlert = 129
    ftClinic_BreastfeedingContacts = 130
    ftClinic_CPAFollowUp = 131
    ftClinic_ParticipantStatus = 132
    ftClinic_BreastfeedingItemIssuance = 135
    ftClinic_ProduceVOC = 136
    ftClinic_ProtectHealthNote = 137
    ftClinic_IncomeCalculator = 138
    ftClinic_HeightWeight = 139
    ftClinic_Bloodwork = 140
    ftClinic_NotesforDay = 141
    ftClinic_ScanDocument = 142
    ftClinic_BreastfeedingNotes = 146
    ftClinic_ParticipantFolder = 148
    ftClinic_Clinic = 149
    ftClinic_GenerateReports = 150
    ftClinic_BatchIssueResolution = 151

    ' Admin
    ftAdmin_BuildMasterCalendar = 200
    ftAdmin_LocalAgencyOutreach = 201

    ' State Office
    ftStateOffice_StateOffice = 300
    ftStateOffice_FoodInstrumentDisposition = 304
    ftStateOffice_EstimatedCaseload = 305
    ftStateOffice_CountyCaseload = 306
    ftStateOffice_PurchaseOrder = 307
    ftStateOffice_ParticipantInvestigationResults = 308
    ftStateOffice_BreastpumpConsignment = 309
    ftStateOffice_AssignedCaseload = 310
    ftStateOffice_EstimatedEligibleCaseload = 311
    ''' <summary>
    ''' 612 sits in the Financial and EBT numbering, although this member is grouped under State
    ''' Office. The very next member drops back to 312, so the number alone does not tell a
    ''' feature's area.
    ''' </summary>
    ftStateOffice_InventoryManagement = 612
    ftStateOffice_PackagingConfiguration = 312
    ftStateOffice_BreastfeedingInventoryReports = 313
    ftStateOffice_ProductList = 314
    ftStateOffice_ManufacturerList = 315
    ftStateOffice_ManufacturerBrandList = 316
    ftStateOffice_ManufacturerBrandTypeList = 317
    ftStateOffice_SupplierList = 318
    ftStateOffice_LocationList = 319
    ftStateOffice_RecordReplacementItem = 320
    ftStateOffice_GenerateReports = 321
    ftStateOffice_DirectShipManagement = 322
    ftStateOffice_PotentialDuplicateParticipants = 323
    ''' <summary>
    ''' This SysAdmin feature is numbered inside the State Office run, next to
    ''' ftStateOffice_PotentialDuplicateParticipants (323). The two are distinct values.
    ''' </summary>
    ftSysAdmin_PotentialDuplicateParticipants = 324

    ' Application Administration
    ftApplicationAdministration_WicManagementConsole = 400
    ''' <summary>
    ''' 408 is declared ahead of 401, so declaration order is not numeric order. Enum.GetValues
    ''' returns members sorted by value, not in the order written here.
    ''' </summary>
    ftApplicationAdministration_WicSystemAdministration = 408
    ftApplicationAdministration_SecurityUsers = 401
    ftApplicationAdministration_SecurityRoles = 402
    ftApplicationAdministration_AgencySettings = 403
    ftApplicationAdministration_ClinicInformation = 404
    ftApplicationAdministration_MaintainLocalUseCaption = 405
    ftApplicationAdministration_Organizations = 406
    ftApplicationAdministration_Programs = 407
    ''' <summary>
    ''' 204 and 205 fall among the Admin 2xx values, even though these members carry the Application
    ''' Administration prefix.
    ''' </summary>
    ftApplicationAdministration_MedicalClinics = 204
    ftApplicationAdministration_MedicalProviders = 205
    ftApplicationAdministration_EventLogs = 409
    ftApplicationAdministration_SystemAccessLogs = 410
    ftApplicationAdministration_DataSyncHistory = 411
    ftApplicationAdministration_ResetPassword = 412

    ' Financial Management
    ftFinancialManagement_FinancialManagement = 600
    ftFinancialManagement_Journal = 601
    ftFinancialManagement_FinancialReports = 602
    ftFinancialManagement_FinancialAccountInquiry = 603
    ftFinancialManagement_AccountingSchedule = 604
    ftFinancialManagement_Funds = 605
    ftFinancialManagement_FinancialAccounts = 606
    ftFinancialManagement_NaturlAccounts = 607
    ftFinancialManagement_FinancialStatements = 608
    ''' <summary>
    ''' The Rebates features take 609 and 610 inside the Financial Management run, so the name
    ''' prefix and the number range do not match here.
    ''' </summary>
    ftRebates_RebateSuppliers = 609
    ftRebates_RebateSupplierAccount = 610
    ftFinancialManagement_BankExceptions = 611

    ' EBT
    ftClinic_EBTFoodAdjustmentWizard = 617
    ftClinic_EBTAccountSetup = 614
    ftClinic_EBTBenefitsIssuance = 615
    ftClinic_SystemNote = 616

    ''' <summary>
    ''' Vendor features resume here at 618, well past the first Vendor block, which ended at 56.
    ''' Code that tests Vendor membership by numeric range would miss these.
    ''' </summary>
    ftVendor_Document = 618
    ftVendor_ScheduleMonitoringVisit = 620
    ftVendor_MonitoringVisitCompleted = 621
    ftVendor_VendorClaim = 622

    ftVendor_AdministrativeReviewDecision = 623
    ftVendor_AdministrativeReview = 624

    ftVendor_InteractiveTrainingScheduled = 625
    ftVendor_InteractiveTrainingAttended = 626
    ftVendor_InventoryAudit = 627
    ftVendor_InventoryAuditComplete = 628

    ftVendor_SnapAction = 630
    ftVendor_CivilMoneyPenalty = 631
    ftVendor_Fine = 632
    ftVendor_Rescission = 633
    ftVendor_Collection = 634
    ftVendor_AuthorizationStep = 635
    ftVendor_CostContainmentVerification = 636
    ftVendor_ComplianceInvestigation = 637
    ftVendor_FinishComplianceInvestigation = 638
    ftVendor_CanUseDifferentSignature = 639
    ftVendor_VendorAlerts = 640
    ftVendor_ManageAuthorizationSteps = 641

    ftVendor_PriceSurvey = 644
    ftVendor_OnlineApplication = 645
    ftVendor_LocateBatch = 646

    ftVendor_CaptureVendorManagerSignature = 648
    ftVendor_CreateNewTemplate = 649
    ftVendor_SendFormLetter = 650
    ftVendor_ActionDate = 651
    ftVendor_PeerGroupPricing = 652
    ftVendor_PeerGroupAssessment = 653
    ftVendor_ComplianceBuySubManagement = 656
    ftVendor_GeographicAreaManagement = 657
    ftVendor_UPCMARManagement = 658
    ftVendor_FoodInstrumentType = 659
    ftVendor_MaintainEventFollowupGrouping = 660
    ftVendor_MaintainCloseTriggerForEvents = 661
    ftVendor_ManageAbove50PercentVendors = 662

    ftVendor_SaveLogosAndImages = 664
    ftVendor_UseLogosAndImages = 665
    ftVendor_ComplianceBuyPackageManagement = 667
    ftVendor_MonitoringResources = 668
    ftVendor_CorrectiveActionPlan = 669
    ftVendor_CorrectiveAction = 670
    ftVendor_FoodPriceMultipliers = 671
    ftVendor_ReassignTelephoneCalls = 672
    ftVendor_ReassignDocuments = 673
    ftVendor_EducationalBuy = 674
    ftVendor_MaintainCommunicationTemplates = 675
    ftVendor_ManageOnlineApplicationParameters = 676
    ftVendor_Demographics = 677
    ftVendor_Redemption = 678

    ftVendor_Notes = 680
    ftVendor_FoodPricing = 681

    ftVendor_BankExceptions = 683
    ftVendor_ManageMonitoringVisits = 685
    ftVendor_WaitingList = 686

    ''' <summary>
    ''' The ftVendorCategory members are separate values from similarly named ftVendor members. For
    ''' example, ftVendor_SnapAction is 630 and ftVendorCategory_SNAPACTION is 689.
    ''' </summary>
    ftVendorCategory_VNDCOMPBUYDONEBY = 688
    ftVendorCategory_SNAPACTION = 689
    ftVendorCategory_VNDSURVEYREJECTRSN = 690
    ftVendorCategory_VNDPHONETYPE = 691
    ftVendorCategory_VNDCOMPBUYFOODDISP = 692
    ftVendorCategory_VNDREFERTOOTHERORG = 693
    ftVendorCategory_VNDCORRECTIVEACTION = 694
    ftVendorCategory_VndClaimReason = 695
    ftVendorCategory_VNDCOMPBUYFISTATUS = 696
    ftVendorCategory_VNDCOMPINVESTSTATUS = 697
    ftVendorCategory_VndDocumentType = 698
    ftVendorCategory_VNDRTRNRSN = 699
    ftVendorCategory_VNDTERMRSN = 700
    ftVendorCategory_VndTitle = 701
    ftVendorCategory_VndVltnRptCriterion = 702

    ftVendor_ManageViolationClassification = 703
    ftVendor_ManageViolationTypes = 704

    ftVendor_ManageRetailItems = 705

    ftVendor_ManageCorporateParentZones = 706

    ftVendor_HighRiskVendors = 708
    ftVendor_OverrideSanctionPoints = 709

    ftVendor_ViewComplianceBuys = 710
    ''' <summary>
    ''' This SysAdmin feature lies in the middle of the Vendor run, so only the prefix shows its
    ''' area.
    ''' </summary>
    ftSysAdmin_EBTManagementUtility = 711
    ftVendor_ManageWebAccess = 712
    ftVendor_VendorApplication = 713

    ' Reference Utility
    ftReferenceUtility = 714
    ftReportGenerator = 715
    ftRefUtil_AdjunctiveEligibility = 716
    ftRefUtil_Agencies = 717
    ftRefUtil_CorporateParents = 718
    ftRefUtil_Counties = 719
    ftRefUtil_CountyCitybyZIP = 720
    ftRefUtil_DefaultFoodPackage = 721
    ftRefUtil_Documents = 722
    ftRefUtil_EducationTopics = 723
    ftRefUtil_Facilities = 724
    ftRefUtil_FixedNighttimeLocations = 725
    ftRefUtil_FoodDistributionItems = 726
    ftRefUtil_FoodItems = 727
    ftRefUtil_Grantee = 728
    ftRefUtil_HighRiskVolumeScore = 729
    ftRefUtil_IncomeEligibilityAmounts = 730
    ftRefUtil_Wholesalers = 731
    ftRefUtil_MaterialsGiven = 732
    ftRefUtil_MaximumAllowanceExceptionsTable = 733
    ftRefUtil_MedicalHome = 734
    ftRefUtil_OtherWICPrograms = 735
    ftRefUtil_Owners = 736
    ftRefUtil_RiskFactors = 737

    ftRefUtil_ReferenceDictionary = 738

    ftRefUtil_StateQuestions = 739
    ftRefUtil_UPCs = 740
    ftRefUtil_StateNutritionAssessmentQuestions = 741
    ftSysAdmin_LocalNutritionAssessmentQuestions = 742

    ftRefUtil_VendorDocumentTypes = 743
    ''' <summary>
    ''' The CAS feature at 744 sits inside the Reference Utility numbering.
    ''' </summary>
    ftCAS_AccessToCAS = 744
    ftRefUtil_CheckLayoutConfiguration = 745
    ftRefUtil_ConfigDupParticipantCriteria = 746
    ftRefUtil_MonitoringAreas = 747
    ' Direct Distribution
    ftDirectDistribution_DirectDistribution = 775
    ftDirectDistribution_SetInventoryLocation = 776
    ftDirectDistribution_ManageInventory = 777
    ftDirectDistribution_ConfigureDirectDistribution = 778

    ' Schedule Job Admin
    ftScheduleJobAdmin_RunWICEndofMonthAdministration = 801
    ftScheduleJobAdmin_RunWICEndofDayAdministration = 802
    ftScheduleJobAdmin_RunInterrogatorAdministration = 803
    ftScheduleJobAdmin_RunFileManagement = 804
    ftScheduleJobAdmin_ScheduleJobAdmin = 805

    ' WIC Outreach
    ftWicOutreach_WICOutreachLoanerProgram = 810
    ftWicOutreach_WICOutreachWoman = 811
    ftWicOutreach_IssueBFItems = 812
    ftWicOutreach_BreastpumpIssuanceHistory = 813

    ''' <summary>
    ''' This is a distinct value from ftStateOffice_DirectShipManagement (322).
    ''' </summary>
    ftVendor_DirectShipManagement = 814

    'VNDMARAPPR	Enable Automatic Price Calculation and Approval Workflow 
    ftVendor_MarApproval = 815
    'VNDMAENBORDE	Enable Override of Automated Calculation and Approval by Managers
    ftVendor_MarOverride = 816
    'VNDMACLCM	Enable Calculator Configuration
    ftVendor_MarCalcMethod = 817
    'VNDMAENBINIFD	Enable Initial Configuration Features
    ftVendor_MarInitialValues = 818

    ftMIMETO_MIMETOClinicApp = 819
    ftMIMETO_MIMETODownloadClinic = 820
    ftMIMETO_MIMETOAdmin = 821

    'Clinic
    ftClinic_MidCertificationAssessment = 822
    ftClinic_ResetBadPinCount = 823
    ftDirectDistribution_GenerateReports = 824
    ftDirectDistribution_GenerateAgencyReports = 825

    ftParticipantManagement_DoNotPlot = 826
    ftParticipantManagement_ResolveHighRisk = 827
    ftRefUtil_ManageRequiredFields = 828

    ' PHASE II
    ftRefUtil_WaitingListProfiles = 829
End Enum
End Namespace
