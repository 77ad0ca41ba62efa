' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.CaseLoadServices: the operations of CaseLoadServices that no manager serves, written from their callers
' (062 frmStateOfficeReportList): the state-office reports over 044's report classes (UnduplicatedEnrollmentYearly,
' IncomeEligibility, ClinicActivity, rptdParticipationWicUnDupli, FIRedemption, CompPrenatalPostpartumCert,
' ReportedParticipationVersusCaseloadAssigned, CaseloadAssignedCompEnroll; the report list's caseload, enrollment,
' participation and redemption reports: RPTRdmdRptdOutreach, RdmdParticipationHiRiskPriorityGoal, CaseloadProjection,
' EnrolleesByAgeRace, EnrollmentMonthly, ... UnduplicatedRedemptionMonthly), each given what the caller sends (the window's
' agency, state or all as the class's own report-by numbers where it has them: EnrolleesByAgeRace, ParticipantProcessingStats
' (clinic, agency, state as 0, 1, 2); the state as EnrollmentMonthly's statewide rows, AllAgencies).

Imports WIC.CaseloadMgmt

Namespace Global.WicServicesStandIn.Operations

    ''' <summary>
    ''' Each public method creates one report object from WIC.CaseloadMgmt, sets its properties from
    ''' the caller's arguments, and returns the result of its GetReportData or CreateReport, or the
    ''' typed DataSet that its Load method fills. Nothing is kept between calls, so the methods can
    ''' be called in any order. Month and year arguments become CCYYMM text as year times 100 plus
    ''' month, which gives a one-digit month its leading zero. A few methods translate the caller's
    ''' report-by value into the values their report class expects.
    ''' </summary>
    Public Class CaseLoadServices

        Public Function GetUnduplicateEnrollmentYearlyReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As WIC.Common.StateOfficeReportEnum, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New UnduplicatedEnrollmentYearly() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = (selectedYear * 100 + selectedMonth).ToString(), .AgencyId = agencyId, .ReportBy = reportType, .ReportHeading = reportHeading}.GetReportData()
        End Function

        Public Function LoadIncomeEligibility(ByVal clinicId As String, ByVal agencyId As String, ByVal wicStatus As String, ByVal reportBy As Integer, ByVal raceEthnictity As String, ByVal incomeProof As String) As dsIncomeEligibility
            Return New IncomeEligibility(New dsIncomeEligibility()).LoadIncomeEligibility(clinicId, agencyId, wicStatus, reportBy, raceEthnictity, incomeProof)
        End Function

        Public Function LoadClinicActivity(ByVal month As Integer, ByVal year As Integer) As dsClinicActivity
            Return New ClinicActivity(New dsClinicActivity()).LoadClinicActivity(month, year)
        End Function

        Public Function LoadRptdParticipationWicUnDuplicated(ByVal reportMonth As Integer, ByVal reportYear As Integer, ByVal reported As Boolean) As dsrptdParticipationWicUnDupli
            Return New rptdParticipationWicUnDupli(New dsrptdParticipationWicUnDupli()).LoadRptdParticipationWicUnDuplicated(reportMonth, reportYear, reported)
        End Function

        Public Function LoadFIRedemption(ByVal AgencyId As String, ByVal ClinicID As String, ByVal ReportBY As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal Wicstatus As String) As dsFIRedemption
            Return New FIRedemption(New dsFIRedemption()).LoadFIRedemption(ClinicID, AgencyId, ReportBY, SelectedMonth, SelectedYear, Wicstatus)
        End Function

        Public Function LoadComPrenatalPostpartumCert(ByVal reportBy As Integer, ByVal agencyId As String, ByVal startPeriod As String, ByVal endPeriod As String) As dsComPrenatalPostpartumCert
            Return New CompPrenatalPostpartumCert(New dsComPrenatalPostpartumCert()).LoadComPrenatalPostpartumCert(reportBy, agencyId, startPeriod, endPeriod)
        End Function

        Public Function LoadReportedParticipationVsCaseloadAssigned(ByVal month As Integer, ByVal year As Integer) As dsRptdParticipationVersusCaseloadAssigned
            Return New ReportedParticipationVersusCaseloadAssigned(New dsRptdParticipationVersusCaseloadAssigned()).LoadRptdParticipationVersusCaseloadAssigned(month, year)
        End Function

        Public Function LoadCaseloadAssignedComparisonEnroll(ByVal month As Integer, ByVal year As Integer, ByVal closeOutMothCCYYMM As String, ByVal isEnrollment As Boolean) As dsCaseloadAssignedComparisonEnroll
            Return New CaseloadAssignedCompEnroll(New dsCaseloadAssignedComparisonEnroll()).LoadCaseloadAssignedComparisonEnroll(month, year, closeOutMothCCYYMM, isEnrollment)
        End Function

        Public Function GenerateHighRiskOutReach(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal granteeId As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal ReportBy As Integer, ByVal ReportType As Integer, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum) As WIC.Reporting.ReportData
            Return New RPTRdmdRptdOutreach() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .GranteeId = granteeId, .AgencyId = agencyId, .ServiceSiteId = serviceSiteId, .ReportBy = ReportBy, .ReportType = CStr(ReportType)}.GetReportData()
        End Function

        Public Function GenerateRedeemedHighRiskPriority(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal ReportBy As Integer, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum) As WIC.Reporting.ReportData
            Return New RdmdParticipationHiRiskPriorityGoal() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .AgencyId = agencyId, .Agency = agencyId, .ReportBy = ReportBy}.GetReportData()
        End Function

        Public Function GetCaseloadProjectionReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As Integer, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New CaseloadProjection() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .AgencyId = agencyId, .Agency = agencyId, .ReportBy = reportType, .ReportHeading = reportHeading}.CreateReport()
        End Function

        Public Function GetEnrolleesByAgeRaceReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As Integer) As WIC.Reporting.ReportData
            Return New EnrolleesByAgeRace() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgency = selectedAgency, .sReportBy = If(reportBY = WIC.Common.StateOfficeReportEnum.Agency, EnrolleesByAgeRace.giRPT_BY_AGENCY, If(reportBY = WIC.Common.StateOfficeReportEnum.State, EnrolleesByAgeRace.giRPT_BY_STATE, EnrolleesByAgeRace.giRPT_BY_ALL)), .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetEnrollmentMonthlyReportReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBy As WIC.Common.StateOfficeReportEnum) As WIC.Reporting.ReportData
            Return New EnrollmentMonthly() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgencyId = selectedAgencyId, .SelectedServiceSiteId = selectedServiceSiteId, .ReportBy = If(reportBy = WIC.Common.StateOfficeReportEnum.State, WIC.Common.StateOfficeReportEnum.AllAgencies, reportBy)}.GetReportData()
        End Function

        Public Function GetEstimatedEligCompRptdPartReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As WIC.Common.StateOfficeReportEnum) As WIC.Reporting.ReportData
            Return New EstimatedEligCompRptdPart() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgencyId = selectedAgencyId, .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetFoodInstrumentPackageCostReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As Integer, ByVal selectedAgency As String, ByVal reportBY As Integer) As WIC.Reporting.ReportData
            Return New FoodInstrumentPackageCost() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgency = selectedAgency, .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetMinorityHealthSurveyReportData(ByVal invokedFrom As Integer, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As WIC.Common.StateOfficeReportEnum, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New MinorityHealthSurvey() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .AgencyId = agencyId, .Agency = agencyId, .ReportBy = reportType, .ReportHeading = reportHeading}.CreateReport()
        End Function

        Public Function GetParticipationByPriorityCategoryEthnicityReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As WIC.Common.StateOfficeReportEnum, ByVal selectedServiceSiteID As String, ByVal selectedGranteeId As String) As WIC.Reporting.ReportData
            Return New ParticipationByCategoryPriorityEthnicity() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgencyId = selectedAgency, .SelectedServiceSiteId = selectedServiceSiteID, .SelectedGranteeId = selectedGranteeId, .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetParticipationProcStatsReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBY As WIC.Common.StateOfficeReportEnum) As WIC.Reporting.ReportData
            Return New ParticipantProcessingStats() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgencyId = selectedAgencyId, .SelectedServiceSiteId = selectedServiceSiteId, .ReportBy = If(reportBY = WIC.Common.StateOfficeReportEnum.Clinic, 0, If(reportBY = WIC.Common.StateOfficeReportEnum.Agency, 1, If(reportBY = WIC.Common.StateOfficeReportEnum.State, 2, reportBY)))}.GetReportData()
        End Function

        Public Function GetRdmdFIExpendituresReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As WIC.Common.StateOfficeReportEnum) As WIC.Reporting.ReportData
            Return New RdmdFIExpenditures() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgencyId = selectedAgencyId, .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetRdmdParticipationPrioritySummaryReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As WIC.Common.StateOfficeReportEnum) As WIC.Reporting.ReportData
            Return New RdmdParticipationPrioritySummary() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgencyId = selectedAgencyId, .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetRdmdParticipationUnduplicatedYearlyReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As WIC.Common.StateOfficeReportEnum) As WIC.Reporting.ReportData
            Return New RdmdParticipationUnduplicatedYearly() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SelectedAgency = selectedAgency, .ReportBy = reportBY}.GetReportData()
        End Function

        Public Function GetReportedPaticipantionUndupYearlyReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As WIC.Common.StateOfficeReportEnum, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New ReportedParticipationUndupYearly() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .AgencyId = agencyId, .ReportBy = reportType, .ReportHeading = reportHeading}.GetReportData()
        End Function

        Public Function GetUnduplicatedEnrollmentYearlyCalendarReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum) As WIC.Reporting.ReportData
            Return New UnduplicatedEnrollmentCalendar() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth}.GetReportData()
        End Function

        Public Function GetUnduplicatedEnrollmentYearlyFederalReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum) As WIC.Reporting.ReportData
            Return New UnduplicatedEnrollmentYearlyFederal() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth}.GetReportData()
        End Function

        Public Function GetUnduplicatedEnrollmentYearlyStateReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum) As WIC.Reporting.ReportData
            Return New UnduplicatedEnrollmentYearlyState() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth}.GetReportData()
        End Function

        Public Function GetUnduplicatedRedemptionMonthlyReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As WIC.Common.StateOfficeReportEnum, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New UnduplicatedRedemptionMonthly() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .AgencyId = agencyId, .ReportBy = reportType, .ReportHeading = reportHeading}.GetReportData()
        End Function

        ''' <summary>The CCYYMM text of a month the caller sends as month and year.</summary>
        Private Shared Function YearMonth(ByVal month As Integer, ByVal year As Integer) As String
            Return (year * 100 + month).ToString()
        End Function

    End Class

End Namespace
