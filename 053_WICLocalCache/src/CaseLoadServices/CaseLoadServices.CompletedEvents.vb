' Declares, on a SOAP-over-HTTP client proxy, a set of public events named after the service's
' get, save, load and generate operations, each typed by its own handler delegate so callers can
' subscribe to finished calls. Inheriting SoapHttpClientProtocol supplies the service URL,
' credentials, timeout and asynchronous invocation support. Partial lets these declarations merge
' with any other Partial Class CaseLoadServices in the namespace into one type. The lines here
' only expose the events and keep no state of their own.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The event is declared with an explicit delegate type, so that delegate fixes the
        ''' handler's parameter list. For an event declared with its own parameter list, Visual
        ''' Basic would generate a nested EventHandler delegate instead.
        ''' </summary>
        Public Event GetFiscalYearsCompleted As GetFiscalYearsCompletedEventHandler
        
        ''' <summary>
        ''' Subscribers attach with AddHandler, or through a WithEvents field and a Handles clause.
        ''' RaiseEvent on an event with no subscribers does nothing rather than throwing, so a
        ''' completion with no handler attached is dropped without any error.
        ''' </summary>
        Public Event SaveFiscalYearCompleted As SaveFiscalYearCompletedEventHandler
        
        Public Event SaveClinicEligiblesCompleted As SaveClinicEligiblesCompletedEventHandler
        
        Public Event SaveAgencyEligiblesCompleted As SaveAgencyEligiblesCompletedEventHandler
        
        Public Event GetCountyEstimatesCompleted As GetCountyEstimatesCompletedEventHandler
        
        Public Event GetMunicipalityEstimatesCompleted As GetMunicipalityEstimatesCompletedEventHandler
        
        Public Event SaveCountyMunicipalityCaseloadCompleted As SaveCountyMunicipalityCaseloadCompletedEventHandler
        
        Public Event GetEligibleEstimatesCompleted As GetEligibleEstimatesCompletedEventHandler
        
        Public Event SaveEligibleEstimatesCompleted As SaveEligibleEstimatesCompletedEventHandler
        
        Public Event SaveEligibleEstimatesMonthCompleted As SaveEligibleEstimatesMonthCompletedEventHandler
        
        Public Event GetFormualUsageItemsCompleted As GetFormualUsageItemsCompletedEventHandler
        
        Public Event GetEnrolledVsCaseloadAssignedItemsCompleted As GetEnrolledVsCaseloadAssignedItemsCompletedEventHandler
        
        ''' <summary>
        ''' Each event has a distinct delegate type. Visual Basic's relaxed delegate conversion
        ''' still lets one method be attached to several of these events with AddressOf, as long as
        ''' its parameters are compatible with each delegate.
        ''' </summary>
        Public Event LoadReportedParticipationVsCaseloadAssignedCompleted As LoadReportedParticipationVsCaseloadAssignedCompletedEventHandler
        
        Public Event GetMigrantReportItemsCompleted As GetMigrantReportItemsCompletedEventHandler
        
        Public Event GetNonParticipationReasonItemsCompleted As GetNonParticipationReasonItemsCompletedEventHandler
        
        Public Event GetCompPreAndPostCertItemsCompleted As GetCompPreAndPostCertItemsCompletedEventHandler
        
        Public Event GetBFCertificationPeriodsCompleted As GetBFCertificationPeriodsCompletedEventHandler
        
        Public Event GetRiskFactorAtCertificationWomanItemsCompleted As GetRiskFactorAtCertificationWomanItemsCompletedEventHandler
        
        Public Event GetRiskFactorAtCertificationChildItemsCompleted As GetRiskFactorAtCertificationChildItemsCompletedEventHandler
        
        Public Event GetRiskFactorAtCertificationInfantItemsCompleted As GetRiskFactorAtCertificationInfantItemsCompletedEventHandler
        
        Public Event GetParticipantInsuranceTypeItemsCompleted As GetParticipantInsuranceTypeItemsCompletedEventHandler
        
        Public Event GetFoodPrescriptionReportItemsCompleted As GetFoodPrescriptionReportItemsCompletedEventHandler
        
        Public Event GetRedeemedParticipationUndupItemsCompleted As GetRedeemedParticipationUndupItemsCompletedEventHandler
        
        Public Event GetReportedParticipationUndupItemsCompleted As GetReportedParticipationUndupItemsCompletedEventHandler
        
        ''' <summary>
        ''' The events in this class are instance members, not Shared. A handler attached to one
        ''' proxy object is therefore not called for operations issued through a different
        ''' CaseLoadServices instance.
        ''' </summary>
        Public Event GetNewlyEnrolledPregnancyTrimesterDetailItemsCompleted As GetNewlyEnrolledPregnancyTrimesterDetailItemsCompletedEventHandler
        
        Public Event GetClinicActivityItemsCompleted As GetClinicActivityItemsCompletedEventHandler
        
        Public Event GetIncomeGuidelineItemsCompleted As GetIncomeGuidelineItemsCompletedEventHandler
        
        Public Event GetMedicaidAdjunctiveItemsCompleted As GetMedicaidAdjunctiveItemsCompletedEventHandler
        
        Public Event GetMonthlyTerminationDetailItemsCompleted As GetMonthlyTerminationDetailItemsCompletedEventHandler
        
        Public Event GetMonthlyTerminationSummaryItemsCompleted As GetMonthlyTerminationSummaryItemsCompletedEventHandler
        
        Public Event GetSurveyResultsCompleted As GetSurveyResultsCompletedEventHandler
        
        Public Event GetParticipantIssuedFICompleted As GetParticipantIssuedFICompletedEventHandler
        
        Public Event GetUnduplicateEnrollmentYearlyReportDataCompleted As GetUnduplicateEnrollmentYearlyReportDataCompletedEventHandler
        
        Public Event GetReportedPaticipantionUndupYearlyReportDataCompleted As GetReportedPaticipantionUndupYearlyReportDataCompletedEventHandler
        
        Public Event GetUnduplicatedRedemptionMonthlyReportDataCompleted As GetUnduplicatedRedemptionMonthlyReportDataCompletedEventHandler
        
        Public Event GetMinorityHealthSurveyReportDataCompleted As GetMinorityHealthSurveyReportDataCompletedEventHandler
        
        Public Event GetCaseloadProjectionReportDataCompleted As GetCaseloadProjectionReportDataCompletedEventHandler

        Public Event GetFormulaSupplementOfBFICompleted As GetFormulaSupplementOfBFICompletedEventHandler

        Public Event GetUnduplicatedEnrollmentYearlyStateCompleted As GetUnduplicatedEnrollmentYearlyStateCompletedEventHandler

        ''' <summary>
        ''' The Generate events are declared the same way as the Get and Save events. The
        ''' declarations impose no ordering between events, so a handler should not assume one event
        ''' fires before another.
        ''' </summary>
        Public Event GenerateHighRiskOutReachCompleted As GenerateHighRiskOutReachCompletedEventHandler

        Public Event GenerateRedeemedHighRiskPriorityCompleted As GenerateRedeemedHighRiskPriorityCompletedEventHandler

        Public Event GetUnduplicatedEnrollmentYearlyCalendarReportDataCompleted As GetUnduplicatedEnrollmentYearlyCalendarReportDataCompletedEventHandler

        Public Event GetUnduplicatedEnrollmentYearlyFederalReportDataCompleted As GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEventHandler

        Public Event GetUnduplicatedEnrollmentYearlyStateReportDataCompleted As GetUnduplicatedEnrollmentYearlyStateReportDataCompletedEventHandler
        
        Public Event GetEnrolleesByAgeRaceReportDataCompleted As GetEnrolleesByAgeRaceReportDataCompletedEventHandler

        ''' <summary>
        ''' The proxy holds a reference to each attached handler's target object, which keeps that
        ''' subscriber alive. Detach with RemoveHandler when the subscriber should be released
        ''' before the proxy is.
        ''' </summary>
        Public Event GetParticipationByPriorityCategoryEthnicityReportDataCompleted As GetParticipationByPriorityCategoryEthnicityReportDataCompletedEventHandler

    End Class
    
End Namespace
