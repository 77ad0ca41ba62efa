' Lists the follow-up activity kinds exchanged with the vendor service, and Option Strict Off
' allows implicit narrowing conversions in this file.
Option Strict Off
Option Explicit On

Namespace VendorServices

    ''' <summary>
    ''' The service's FollowupActivitiesTypeEnum as the proxy sends it: by member name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Enum FollowupActivitiesTypeEnum
        ''' <summary>
        ''' Members take values from 0 in declaration order, so LogApplication is 0 and AbuseNoted
        ''' is 48. Inserting or reordering members shifts the integer values of the members after
        ''' it, but the XML text stays the same because it is the member name.
        ''' </summary>
        LogApplication
        ComplianceBuy
        ComplianceBuyReturned
        ApplicationWizard
        Termination
        MonitoringVisit
        LetterSent
        ViolationFound
        SanctionAssessed
        VendorDenial
        StampIssuance
        SignaturePageReturned
        AdminReviewDecision
        Hearing
        AdminReview
        Disqualification
        FinesCollected
        FirstDenialLetterReturned
        RescheduledHearingDate
        ComplaintsResolved
        SecondDenialLetterReturned
        StampReturned
        Probation
        SpecialTrainingAttended
        AnnualTrainingAttended
        NewVendorTrainingAttended
        InteractiveTrainingAttended
        ComplianceBuyChecks
        ''' <summary>
        ''' The lowercase "and" is part of the wire text. XML enum names are matched
        ''' case-sensitively, so changing its case means the other side can no longer read the
        ''' value.
        ''' </summary>
        ReinstateVendorandVendorStamp
        TelephoneCall
        InventoryAudit
        InventoryAuditComplete
        MonitoringVisitCompleted
        Document
        SnapAction
        FederalSanction
        CivilMoneyPenalty
        Fine
        Rescission
        Collection
        CertificationStep
        CostContainment
        ComplianceInvestigationCompleted
        CorrectiveActionPlan
        CorrectiveAction
        EducationalBuy
        WaitingList
        ContractIssued
        AbuseNoted
    End Enum

End Namespace
