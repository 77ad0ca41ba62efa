''' <summary>
''' Constants of the vendor folder.
''' </summary>
Public NotInheritable Class Constants

    ''' <summary>
    ''' Kinds of occurrence (event or follow-up activity) the Event Log opens a dialog for. An
    ''' occurrence's Type holds the stored type code of an event (EventsTypeEnum) or a follow-up
    ''' activity (FollowupActivitiesTypeEnum); each name here stands for the code it means. Contract,
    ''' Training and OrientationMeeting have no stored type, so they hold values that match none.
    ''' </summary>
    Public Enum OccurrenceType As Integer
        ''' <summary>
        ''' Members take their numbers from two separate enums, EventsTypeEnum and
        ''' FollowupActivitiesTypeEnum. A member is therefore an event code or a follow-up code
        ''' depending on its source. Changing a value in either source enum changes the member here
        ''' on the next build. If an event code and a follow-up code share a number, the two members
        ''' are equal, and a Select Case takes the first one listed.
        ''' </summary>
        Application = WIC.Vendor.EventsTypeEnum.Applicant
        ''' <summary>
        ''' ChangeApplicant is the follow-up code LogApplication, while Application above is the
        ''' event code Applicant. Go by the value, not the name.
        ''' </summary>
        ChangeApplicant = WIC.Vendor.FollowupActivitiesTypeEnum.LogApplication
        Complaint = WIC.Vendor.EventsTypeEnum.Complaint
        ComplianceBuy = WIC.Vendor.EventsTypeEnum.ComplianceBuy
        ''' <summary>
        ''' ReturnChecks is the follow-up code ComplianceBuyReturned, the follow-up side of the
        ''' ComplianceBuy event.
        ''' </summary>
        ReturnChecks = WIC.Vendor.FollowupActivitiesTypeEnum.ComplianceBuyReturned
        IssueRenewalContract = WIC.Vendor.EventsTypeEnum.Renewals
        TerminateVendor = WIC.Vendor.EventsTypeEnum.Termination
        Stamp = WIC.Vendor.EventsTypeEnum.StampReplacement
        MonitoringVisit = WIC.Vendor.EventsTypeEnum.MonitoringVisit
        LetterSent = WIC.Vendor.EventsTypeEnum.LetterSent
        Violation = WIC.Vendor.FollowupActivitiesTypeEnum.ViolationFound
        Sanction = WIC.Vendor.EventsTypeEnum.SanctionAssesed
        Denial = WIC.Vendor.FollowupActivitiesTypeEnum.VendorDenial
        IssueStamp = WIC.Vendor.FollowupActivitiesTypeEnum.StampIssuance
        Signature = WIC.Vendor.FollowupActivitiesTypeEnum.SignaturePageReturned
        ChecksApproved = WIC.Vendor.EventsTypeEnum.ApprovedChecks
        SpecialTraining = WIC.Vendor.EventsTypeEnum.SpecialTraining
        ''' <summary>
        ''' FinalDisposition is the follow-up code AdminReviewDecision. Appeal, further down, is
        ''' AdminReview.
        ''' </summary>
        FinalDisposition = WIC.Vendor.FollowupActivitiesTypeEnum.AdminReviewDecision
        ChecksApprovedWithAdjustmentPayAmount = WIC.Vendor.EventsTypeEnum.ApprovedChecksAdjustedPayment
        ChecksNotApproved = WIC.Vendor.EventsTypeEnum.NotApprovedChecks
        ''' <summary>
        ''' ScheduleHearingDate is the Hearing event. ScheduleAppealHearingDate is the follow-up
        ''' code RescheduledHearingDate.
        ''' </summary>
        ScheduleHearingDate = WIC.Vendor.EventsTypeEnum.Hearing
        Appeal = WIC.Vendor.FollowupActivitiesTypeEnum.AdminReview
        Disqualification = WIC.Vendor.FollowupActivitiesTypeEnum.Disqualification
        FineCollected = WIC.Vendor.FollowupActivitiesTypeEnum.FinesCollected
        FirstDenialLetterReturned = WIC.Vendor.FollowupActivitiesTypeEnum.FirstDenialLetterReturned
        ScheduleAppealHearingDate = WIC.Vendor.FollowupActivitiesTypeEnum.RescheduledHearingDate
        ComplaintResolved = WIC.Vendor.FollowupActivitiesTypeEnum.ComplaintsResolved
        SecondDenialLetterReturned = WIC.Vendor.FollowupActivitiesTypeEnum.SecondDenialLetterReturned
        ReturnStamps = WIC.Vendor.FollowupActivitiesTypeEnum.StampReturned
        Probation = WIC.Vendor.FollowupActivitiesTypeEnum.Probation
        AttendGroupTraining = WIC.Vendor.FollowupActivitiesTypeEnum.SpecialTrainingAttended
        ''' <summary>
        ''' In the training members, each "Schedule" name is an event code and each "Attend" or
        ''' "Attended" name is a follow-up code. ApplicantScheduleHearingDate and
        ''' EnrolledScheduleHearingDate are the NewVendorTraining and InteractiveTrainingScheduled
        ''' events, whatever their names say.
        ''' </summary>
        ScheduleGroupTraining = WIC.Vendor.EventsTypeEnum.AnnualTrainingScheduled
        GroupTraining = WIC.Vendor.FollowupActivitiesTypeEnum.AnnualTrainingAttended
        ApplicantScheduleHearingDate = WIC.Vendor.EventsTypeEnum.NewVendorTraining
        ApplicantHearingDateAttended = WIC.Vendor.FollowupActivitiesTypeEnum.NewVendorTrainingAttended
        EnrolledScheduleHearingDate = WIC.Vendor.EventsTypeEnum.InteractiveTrainingScheduled
        EnrolledHearingDateAttended = WIC.Vendor.FollowupActivitiesTypeEnum.InteractiveTrainingAttended
        Reinstate = WIC.Vendor.FollowupActivitiesTypeEnum.ReinstateVendorandVendorStamp
        ''' <summary>
        ''' Call is a reserved word in Visual Basic, so the member name needs brackets. Code outside
        ''' the enum refers to it as OccurrenceType.Call.
        ''' </summary>
        [Call] = WIC.Vendor.FollowupActivitiesTypeEnum.TelephoneCall
        InventoryAudit = WIC.Vendor.EventsTypeEnum.InventoryAudit
        InventoryAuditComplete = WIC.Vendor.FollowupActivitiesTypeEnum.InventoryAuditComplete
        ''' <summary>
        ''' ScheduleMonitoringVisit is an event code, while MarkMonitoringVisitCompleted is its
        ''' follow-up code. MonitoringVisit, further up, is a separate event code.
        ''' </summary>
        ScheduleMonitoringVisit = WIC.Vendor.EventsTypeEnum.ScheduleMonitoringVisit
        MarkMonitoringVisitCompleted = WIC.Vendor.FollowupActivitiesTypeEnum.MonitoringVisitCompleted
        Document = WIC.Vendor.EventsTypeEnum.Document
        Snap = WIC.Vendor.EventsTypeEnum.SnapAction
        Claim = WIC.Vendor.EventsTypeEnum.Claim
        CivilMoneyPenalty = WIC.Vendor.FollowupActivitiesTypeEnum.CivilMoneyPenalty
        Fine = WIC.Vendor.FollowupActivitiesTypeEnum.Fine
        Rescission = WIC.Vendor.FollowupActivitiesTypeEnum.Rescission
        Collection = WIC.Vendor.FollowupActivitiesTypeEnum.Collection
        CertificationStep = WIC.Vendor.FollowupActivitiesTypeEnum.CertificationStep
        CostContainmentVerification = WIC.Vendor.FollowupActivitiesTypeEnum.CostContainment
        ''' <summary>
        ''' HighRiskInvestigation is the ComplianceInvestigation event. CompleteComplianceBuy is its
        ''' ComplianceInvestigationCompleted follow-up.
        ''' </summary>
        HighRiskInvestigation = WIC.Vendor.EventsTypeEnum.ComplianceInvestigation
        CompleteComplianceBuy = WIC.Vendor.FollowupActivitiesTypeEnum.ComplianceInvestigationCompleted
        CorrectiveActionPlan = WIC.Vendor.FollowupActivitiesTypeEnum.CorrectiveActionPlan
        CorrectiveAction = WIC.Vendor.FollowupActivitiesTypeEnum.CorrectiveAction
        EducationalBuy = WIC.Vendor.EventsTypeEnum.EducationalBuy
        WaitingList = WIC.Vendor.FollowupActivitiesTypeEnum.WaitingList
        ''' <summary>
        ''' IssueContract is the stored follow-up code ContractIssued, which is distinct from
        ''' Contract below.
        ''' </summary>
        IssueContract = WIC.Vendor.FollowupActivitiesTypeEnum.ContractIssued
        ''' <summary>
        ''' The values -1, -2 and -3 differ from one another, so these three members stay distinct.
        ''' </summary>
        Contract = -1
        Training = -2
        OrientationMeeting = -3
    End Enum

End Class
