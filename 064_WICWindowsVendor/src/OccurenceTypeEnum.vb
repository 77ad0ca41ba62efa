''' <summary>
''' Occurrence types the vendor dialogs test or create by name. An occurrence's Type holds an event
''' type (EventsTypeEnum) or a follow-up activity type (FollowupActivitiesTypeEnum); each name
''' here stands for the stored type code it means.
''' </summary>
Public Enum OccurenceTypeEnum As Integer
    VendorClaim = EventsTypeEnum.Claim
    VendorComplianceInvestigation = EventsTypeEnum.ComplianceInvestigation
    InitiateComplianceInvestigation = EventsTypeEnum.ComplianceInvestigation
    FinishComplianceInvestigation = FollowupActivitiesTypeEnum.ComplianceInvestigationCompleted
    ReturnComplianceBuy = FollowupActivitiesTypeEnum.ComplianceBuyReturned
    PerformInventoryAudit = EventsTypeEnum.InventoryAudit
    Audit = PerformInventoryAudit
    CompleteInventoryAudit = FollowupActivitiesTypeEnum.InventoryAuditComplete
    AdministrativeFine = FollowupActivitiesTypeEnum.Fine
    StampReplacement = EventsTypeEnum.StampReplacement
    VendorEducationalBuy = EventsTypeEnum.EducationalBuy
    LetterSent = EventsTypeEnum.LetterSent
End Enum
