' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.CaseLoadServices: the operations of CaseLoadServices that no manager serves, written from their callers
' (062 frmStateOfficeReportList): the state-office reports over 044's report classes (UnduplicatedEnrollmentYearly,
' IncomeEligibility, ClinicActivity, rptdParticipationWicUnDupli, FIRedemption, CompPrenatalPostpartumCert,
' ReportedParticipationVersusCaseloadAssigned, CaseloadAssignedCompEnroll), each given what the caller sends.

Imports WIC.CaseloadMgmt

Namespace Global.WicServicesStandIn.Operations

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

    End Class

End Namespace
