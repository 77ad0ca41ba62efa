' Defines the shared types for calling a vendor web service asynchronously: one XML-serialized
' enum of follow-up activity kinds and a set of delegate signatures for completion events. Each
' delegate takes the sender and an event-args object. Most operations get their own args class.
' Those that use System.ComponentModel.AsyncCompletedEventArgs report only an error, a
' cancellation flag and the caller's user state, with no result value. Handlers written for these
' events must match the exact delegate signature. Option Strict Off lets this file use late
' binding and implicit narrowing conversions without compile errors.
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    ''' <summary>
    ''' The 49 members take implicit values in declaration order, from LogApplication = 0 to
    ''' AbuseNoted = 48, so inserting one mid-list shifts the number of every member after it.
    ''' XmlSerializer writes and reads these members by their exact names, in the XML namespace
    ''' given by XmlTypeAttribute. The spelling, including the lowercase "and" in
    ''' ReinstateVendorandVendorStamp, is therefore the value sent over the wire. Renaming a member
    ''' breaks exchange with the service. Receiving a name that is not listed here makes
    ''' deserialization throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Enum FollowupActivitiesTypeEnum
        
        '''<remarks/>
        LogApplication
        
        '''<remarks/>
        ComplianceBuy
        
        '''<remarks/>
        ComplianceBuyReturned
        
        '''<remarks/>
        ApplicationWizard
        
        '''<remarks/>
        Termination
        
        '''<remarks/>
        MonitoringVisit
        
        '''<remarks/>
        LetterSent
        
        '''<remarks/>
        ViolationFound
        
        '''<remarks/>
        SanctionAssessed
        
        '''<remarks/>
        VendorDenial
        
        '''<remarks/>
        StampIssuance
        
        '''<remarks/>
        SignaturePageReturned
        
        '''<remarks/>
        AdminReviewDecision
        
        '''<remarks/>
        Hearing
        
        '''<remarks/>
        AdminReview
        
        '''<remarks/>
        Disqualification
        
        '''<remarks/>
        FinesCollected
        
        '''<remarks/>
        FirstDenialLetterReturned
        
        '''<remarks/>
        RescheduledHearingDate
        
        '''<remarks/>
        ComplaintsResolved
        
        '''<remarks/>
        SecondDenialLetterReturned
        
        '''<remarks/>
        StampReturned
        
        '''<remarks/>
        Probation
        
        '''<remarks/>
        SpecialTrainingAttended
        
        '''<remarks/>
        AnnualTrainingAttended
        
        '''<remarks/>
        NewVendorTrainingAttended
        
        '''<remarks/>
        InteractiveTrainingAttended
        
        '''<remarks/>
        ComplianceBuyChecks
        
        '''<remarks/>
        ReinstateVendorandVendorStamp
        
        '''<remarks/>
        TelephoneCall
        
        '''<remarks/>
        InventoryAudit
        
        '''<remarks/>
        InventoryAuditComplete
        
        '''<remarks/>
        MonitoringVisitCompleted
        
        '''<remarks/>
        Document
        
        '''<remarks/>
        SnapAction
        
        '''<remarks/>
        FederalSanction
        
        '''<remarks/>
        CivilMoneyPenalty
        
        '''<remarks/>
        Fine
        
        '''<remarks/>
        Rescission
        
        '''<remarks/>
        Collection
        
        '''<remarks/>
        CertificationStep
        
        '''<remarks/>
        CostContainment
        
        '''<remarks/>
        ComplianceInvestigationCompleted
        
        '''<remarks/>
        CorrectiveActionPlan
        
        '''<remarks/>
        CorrectiveAction
        
        '''<remarks/>
        EducationalBuy
        
        '''<remarks/>
        WaitingList
        
        '''<remarks/>
        ContractIssued
        
        '''<remarks/>
        AbuseNoted
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEventsandActivitiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventsandActivitiesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllEventsFollowupsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllEventsFollowupsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorrectiveActionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorrectiveActionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorrectiveActionPlanCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorrectiveActionPlanCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplaintCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplaintCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAppealCompletedEventHandler(ByVal sender As Object, ByVal e As GetAppealCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFinalDispositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetFinalDispositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCivilMoneyPenaltyByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetCivilMoneyPenaltyByIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFineCompletedEventHandler(ByVal sender As Object, ByVal e As GetFineCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllVendorsWithAreasCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllVendorsWithAreasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllVendorsWithZonesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllVendorsWithZonesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateParentCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateParentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateParentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateParentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateParentsByHeadquartersIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateParentsByHeadquartersIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateParentsDataTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateParentsDataTableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateVendorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateVendorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateStoresCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateStoresCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllVendorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllVendorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllVendors_ReportCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllVendors_ReportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllVendorStampsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllVendorStampsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllVendorNamesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllVendorNamesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAuthorizedVendorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthorizedVendorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAbuseCompletedEventHandler(ByVal sender As Object, ByVal e As GetAbuseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAbusesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAbusesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFAEventActionDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetFAEventActionDatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDenialCompletedEventHandler(ByVal sender As Object, ByVal e As GetDenialCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplaintTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplaintTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFollowupActivitiesForAncestorCompletedEventHandler(ByVal sender As Object, ByVal e As GetFollowupActivitiesForAncestorCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFirstDenialLetterReturnedCompletedEventHandler(ByVal sender As Object, ByVal e As GetFirstDenialLetterReturnedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyFICompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyFICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplainceBuyFICompletedEventHandler(ByVal sender As Object, ByVal e As GetComplainceBuyFICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFollowupActivityCompletedEventHandler(ByVal sender As Object, ByVal e As GetFollowupActivityCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAncestorEventFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As GetAncestorEventFollowupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEventByFollowUpActivityCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventByFollowUpActivityCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEventCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyListCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyPackagesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyInvestigatorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyInvestigatorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyInvestigatorCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyInvestigatorCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyInvestigatorByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyInvestigatorByIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyParticipantsCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyParticipantsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyParticipantCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyParticipantByStateWicCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyParticipantByStateWicCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteComplianceBuyPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteComplianceBuyPackagesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As GetComplianceBuyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEducationalBuyCompletedEventHandler(ByVal sender As Object, ByVal e As GetEducationalBuyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFIRedeemed5DollarMaxReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFIRedeemed5DollarMaxReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFIRedeemed85PercentMaxReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFIRedeemed85PercentMaxReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodBasketItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodBasketItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAveActualPriceComparisonListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAveActualPriceComparisonListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCostContainmentSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetCostContainmentSummaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteFoodDistributionItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFoodDistributionItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDistributionItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDistributionItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllUPCsWithDICompletedEventHandler(ByVal sender As Object, ByVal e As GetAllUPCsWithDICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentByIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentForTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentForTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentSetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentTypeFoodItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentTypeFoodItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentTypeItemDescriptionDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentTypeItemDescriptionDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDefaultFoodPackageReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetDefaultFoodPackageReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentTypeFoodItemsSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentTypeFoodItemsSetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBaseFoodCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBaseFoodCategoriesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTComplianceBuyParticipantsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTComplianceBuyParticipantsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetActionDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetActionDatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCMPsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetCMPsReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EmailComplianceBuyDataErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTMARVariablesCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTMARVariablesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetDataSetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBankingPriceInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBankingPriceInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBankingVendorFileItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBankingVendorFileItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub CreateApplicantCompletedEventHandler(ByVal sender As Object, ByVal e As CreateApplicantCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub CheckReturnBuyComplianceBuySerialNoCompletedEventHandler(ByVal sender As Object, ByVal e As CheckReturnBuyComplianceBuySerialNoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EditVendorCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub CloseVoucherBatchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteVoucherFromBatchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteWholesalerCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteWholesalerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteCorporateParentCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCorporateParentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteOwnerCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOwnerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteAndCreateNewActivityCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteAndCreateNewActivityCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteStoreTypeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteStoreTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteZoneCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteMonitorAreaCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMonitorAreaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteEventFollowupByActivityIDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteSubtabEventsFollowupsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteVendorImageCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteVendorImageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteLogoCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLogoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteEventFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteEventFollowupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteOccurenceCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOccurenceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFollowupRelationshipsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFollowupRelationshipsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteOtherWicProgramCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOtherWicProgramCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeletePartnershipOwnerCompletedEventHandler(ByVal sender As Object, ByVal e As DeletePartnershipOwnerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteReturnedComplianceBuyViolationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReturnedComplianceBuyViolationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub CheckMailMergeFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMailMergeFieldsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteInvAuditCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteInvAuditCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteMonitorResourcesCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMonitorResourcesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteReturnedCheckBundleCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteVendorEventSNAPCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteVendorEventSNAPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteVendorNoteCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteVendorNoteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteViolationClassificationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteViolationClassificationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllOccurrencesBelowCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllOccurrencesBelowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAnnualTrainingRosterItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnnualTrainingRosterItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAppOtherQuestionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAppOtherQuestionsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAppWizardVendorInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetAppWizardVendorInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetApplicationReceivedCompletedEventHandler(ByVal sender As Object, ByVal e As GetApplicationReceivedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetApplicationSurveysCompletedEventHandler(ByVal sender As Object, ByVal e As GetApplicationSurveysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAvailableWicProgramsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableWicProgramsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAvgPaymenttoVendorDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvgPaymenttoVendorDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBankingNewFIIssuanceInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBankingNewFIIssuanceInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetClosingFollowupActivityCompletedEventHandler(ByVal sender As Object, ByVal e As GetClosingFollowupActivityCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCommRequestURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetCommRequestURLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCompletedVendorCertificationStepsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompletedVendorCertificationStepsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetContractPeriodDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetContractPeriodDatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCorporateParentsForVendorCompletedEventHandler(ByVal sender As Object, ByVal e As GetCorporateParentsForVendorCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCostContainmentFoodItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCostContainmentFoodItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCostNeutralityReportDetailDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetCostNeutralityReportDetailDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCustomActivityCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomActivityCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTNotificationCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTNotificationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEstablishVendorPeerGroupsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEstablishVendorPeerGroupsReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEventLogSubTabsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventLogSubTabsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFITypesByPeerGroupCompletedEventHandler(ByVal sender As Object, ByVal e As GetFITypesByPeerGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodCheckBundleCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodCheckBundleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodDistributionItemsPricesReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodDistributionItemsPricesReportDataCompletedEventArgs)
End Namespace
