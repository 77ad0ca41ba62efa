' Declares one event-handler delegate type for each asynchronous case-load operation. Each pairs
' an Object sender with that operation's own completed-event arguments class. The types hold no
' state and run no code. They only fix the signature a completion handler must have to be attached
' to the matching event.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace CaseLoadServices

    ''' <summary>
    ''' The second parameter is this operation's own arguments class, not a shared type, so a
    ''' handler written against this signature receives e already typed as that class.
    ''' </summary>
    Public Delegate Sub GenerateHighRiskOutReachCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateHighRiskOutReachCompletedEventArgs)
    Public Delegate Sub GenerateRedeemedHighRiskPriorityCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateRedeemedHighRiskPriorityCompletedEventArgs)
    ''' <summary>
    ''' sender is typed Object, so a handler that needs the proxy instance has to cast it.
    ''' </summary>
    Public Delegate Sub GetCaseloadProjectionReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetCaseloadProjectionReportDataCompletedEventArgs)
    Public Delegate Sub GetDualEnrollmentItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDualEnrollmentItemsCompletedEventArgs)
    ''' <summary>
    ''' The prefix is kept exactly as spelled, matching
    ''' GetDualPartcipationCasesItemsCompletedEventArgs. Renaming only one of the pair leaves the
    ''' delegate pointing at a type that does not exist, and the file no longer compiles.
    ''' </summary>
    Public Delegate Sub GetDualPartcipationCasesItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDualPartcipationCasesItemsCompletedEventArgs)
    ''' <summary>
    ''' This delegate and the one above are separate types with separate arguments classes. A
    ''' handler written for one event is not automatically usable on the other.
    ''' </summary>
    Public Delegate Sub GetDualParticipationFileItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDualParticipationFileItemsCompletedEventArgs)
    Public Delegate Sub GetEnrolleesByAgeRaceReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEnrolleesByAgeRaceReportDataCompletedEventArgs)
    Public Delegate Sub GetEnrollmentMonthlyReportReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEnrollmentMonthlyReportReportDataCompletedEventArgs)
    Public Delegate Sub GetEstimatedEligCompRptdPartReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEstimatedEligCompRptdPartReportDataCompletedEventArgs)
    Public Delegate Sub GetFoodInstrumentPackageCostReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentPackageCostReportDataCompletedEventArgs)
    Public Delegate Sub GetFormulaComplianceReportItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFormulaComplianceReportItemsCompletedEventArgs)
    Public Delegate Sub GetFormulaSupplementOfBFICompletedEventHandler(ByVal sender As Object, ByVal e As GetFormulaSupplementOfBFICompletedEventArgs)
    Public Delegate Sub GetMinorityHealthSurveyReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetMinorityHealthSurveyReportDataCompletedEventArgs)
    Public Delegate Sub GetParticipantIssuedFICompletedEventHandler(ByVal sender As Object, ByVal e As GetParticipantIssuedFICompletedEventArgs)
    Public Delegate Sub GetParticipationByPriorityCategoryEthnicityReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetParticipationByPriorityCategoryEthnicityReportDataCompletedEventArgs)
    Public Delegate Sub GetParticipationProcStatsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetParticipationProcStatsReportDataCompletedEventArgs)
    Public Delegate Sub GetRdmdFIExpendituresReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetRdmdFIExpendituresReportDataCompletedEventArgs)
    Public Delegate Sub GetRdmdParticipationPrioritySummaryReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetRdmdParticipationPrioritySummaryReportDataCompletedEventArgs)
    Public Delegate Sub GetRdmdParticipationUnduplicatedYearlyReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetRdmdParticipationUnduplicatedYearlyReportDataCompletedEventArgs)
    ''' <summary>
    ''' The name is used as it stands and is distinct from GetRdmdParticipationUnduplicatedYearly
    ''' above. Each keeps its own arguments class.
    ''' </summary>
    Public Delegate Sub GetReportedPaticipantionUndupYearlyReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportedPaticipantionUndupYearlyReportDataCompletedEventArgs)
    Public Delegate Sub GetStatewideEducationContactsCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatewideEducationContactsCompletedEventArgs)
    Public Delegate Sub GetSummaryStatsBreastfeedingItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSummaryStatsBreastfeedingItemsCompletedEventArgs)
    Public Delegate Sub GetSummaryStatsSupplementalItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSummaryStatsSupplementalItemsCompletedEventArgs)
    Public Delegate Sub GetUnduplicatedEnrollmentYearlyCalendarReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnduplicatedEnrollmentYearlyCalendarReportDataCompletedEventArgs)
    Public Delegate Sub GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEventArgs)
    ''' <summary>
    ''' This delegate and the StateReportData one on the next line are distinct types. A handler
    ''' attached to either event must accept that event's own arguments type, or a base of it.
    ''' </summary>
    Public Delegate Sub GetUnduplicatedEnrollmentYearlyStateCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnduplicatedEnrollmentYearlyStateCompletedEventArgs)
    Public Delegate Sub GetUnduplicatedEnrollmentYearlyStateReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnduplicatedEnrollmentYearlyStateReportDataCompletedEventArgs)
    Public Delegate Sub GetUnduplicatedRedemptionMonthlyReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnduplicatedRedemptionMonthlyReportDataCompletedEventArgs)
    ''' <summary>
    ''' GetUnduplicateEnrollmentYearly is a separate name from the GetUnduplicatedEnrollmentYearly
    ''' delegates above. Search for it as spelled.
    ''' </summary>
    Public Delegate Sub GetUnduplicateEnrollmentYearlyReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnduplicateEnrollmentYearlyReportDataCompletedEventArgs)
    ''' <summary>
    ''' As Sub delegates, these handlers return nothing. When several are attached to one event,
    ''' each runs in turn with the same sender and e.
    ''' </summary>
    Public Delegate Sub LoadClinicActivityCompletedEventHandler(ByVal sender As Object, ByVal e As LoadClinicActivityCompletedEventArgs)
    Public Delegate Sub LoadComPrenatalPostpartumCertCompletedEventHandler(ByVal sender As Object, ByVal e As LoadComPrenatalPostpartumCertCompletedEventArgs)
    Public Delegate Sub LoadFIRedemptionCompletedEventHandler(ByVal sender As Object, ByVal e As LoadFIRedemptionCompletedEventArgs)
    Public Delegate Sub LoadIncomeEligibilityCompletedEventHandler(ByVal sender As Object, ByVal e As LoadIncomeEligibilityCompletedEventArgs)
    Public Delegate Sub LoadInfantFormulaIssueByAgeCompletedEventHandler(ByVal sender As Object, ByVal e As LoadInfantFormulaIssueByAgeCompletedEventArgs)
    Public Delegate Sub LoadNutritionalRiskFactorAtCertByCatCompletedEventHandler(ByVal sender As Object, ByVal e As LoadNutritionalRiskFactorAtCertByCatCompletedEventArgs)
    ''' <summary>
    ''' The list runs in case-insensitive alphabetical order by name. Order has no effect on the
    ''' compiled types, so a new entry can go anywhere, though keeping the order eases lookup.
    ''' </summary>
    Public Delegate Sub LoadRptdParticipationWicUnDuplicatedCompletedEventHandler(ByVal sender As Object, ByVal e As LoadRptdParticipationWicUnDuplicatedCompletedEventArgs)

End Namespace
