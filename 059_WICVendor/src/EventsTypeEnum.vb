''' <summary>
''' Values are sparse, for example 1, 3, 4, 7, 8 and 10. Do not loop over a numeric range or
''' assume neighbouring members differ by one.
''' </summary>
Public Enum EventsTypeEnum As Integer
    Applicant = 1
    Complaint = 3
    ComplianceBuy = 4
    Renewals = 7
    Termination = 8
    StampReplacement = 10
    MonitoringVisit = 11
    LetterSent = 12
    SanctionAssesed = 14

    ''' <summary>
    ''' The blank lines only group members. Each value is explicit, so inserting a member never
    ''' shifts the others.
    ''' </summary>
    ApprovedChecks = 18
    SpecialTraining = 19

    ApprovedChecksAdjustedPayment = 21
    NotApprovedChecks = 22
    Hearing = 23

    AnnualTrainingScheduled = 40
    NewVendorTraining = 42
    InteractiveTrainingScheduled = 44

    TerminatedStamp = 46
    TelephoneCall = 51
    NewVendorAuthorization = 52
    InventoryAudit = 53
    ScheduleMonitoringVisit = 55
    Document = 57
    SnapAction = 59
    Claim = 60
    ComplianceInvestigation = 68
    EducationalBuy = 72
    ' Type names Occurence and the delete code test for, though no event type of that kind is in
    ' the type list above. The negative values match no stored type, so those arms stay idle;
    ' they are kept apart from the real values so that GetValues lists no type twice.
    IDRecord = -1
    Other_Application = -2
    Closure = -3
    Warning_Letter = -4
    Sanction = -5
    Jeopardy = -6
    FollowUp_Letter = -7
    Affiliate_Change = -8
    ScanDocument = Document
    VendorAuditOccurence = InventoryAudit
    Audit = InventoryAudit
    ApprovalLetter = Applicant
    VendorStampReplacementEvent = StampReplacement
    FollowupActivity = SanctionAssesed
    Probation = FollowupActivitiesTypeEnum.Probation
    Violation = FollowupActivitiesTypeEnum.ViolationFound
    Rescission = FollowupActivitiesTypeEnum.Rescission
    Collection = FollowupActivitiesTypeEnum.Collection
    ReturnFaPToVendor = FollowupActivitiesTypeEnum.StampReturned
    AbuseOrNoncompliance = FollowupActivitiesTypeEnum.AbuseNoted
    InvoiceTransaction = -9
    CorrespondenceForDisqualificationEvent = -10
    DocumentReview = -11
    NoteToFile = -12
    CustomEvent = -13
    CorrespondenceForCureOrDefaultEvent = -14
    DisbarmentProposalEvent = -15
    ExtensionApprovalLetter = -16
    ProposedCurePlan = -17
    CureNotConfirmed = -18
    InventoryAuditSecondVisitWithCurePeriod = -19
    NonComplianceBuy = -20
    ApplicantWithdrawalLetter = -21
End Enum
