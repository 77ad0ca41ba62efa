Imports WIC.ServiceAgents
Imports WIC.Common

''' <summary>
''' The state office's report list (062 frmStateOfficeReportList): its caseload, enrollment, participation and redemption
''' reports, asked of the central web services stand-in as the window asks them, and read back as the window reads them.
''' </summary>
Public Class StateOfficeReportListJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    Private Shared Function Read(ByVal xml As String) As WIC.Reporting.ReportData
        Dim data As New WIC.Reporting.ReportData()
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))
        Return data
    End Function

    <Fact>
    Public Sub Probe()
        Dim ym As String = Today.ToString("yyyyMM")
        Dim m As Integer = Today.Month, y As Integer = Today.Year
        Dim c = ServiceInstance.CaseLoadServices()
        Dim calls As New List(Of KeyValuePair(Of String, Func(Of String)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("HighRisk3", Function() c.GenerateHighRiskOutReach(m, y, "", "", "", StateOfficeReportEnum.State, 3, InvokedFromTypeEnum.WIC)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("Reported2", Function() c.GenerateHighRiskOutReach(m, y, "", "", "", StateOfficeReportEnum.State, 2, InvokedFromTypeEnum.WIC)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("RdmdHiRisk", Function() c.GenerateRedeemedHighRiskPriority(m, y, "", StateOfficeReportEnum.State, InvokedFromTypeEnum.WIC)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("Projection", Function() c.GetCaseloadProjectionReportData(InvokedFromTypeEnum.WIC, m, y, "", StateOfficeReportEnum.State, "State")))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("AgeRace", Function() c.GetEnrolleesByAgeRaceReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("EnrollMonthly", Function() c.GetEnrollmentMonthlyReportReportData(ym, InvokedFromTypeEnum.WIC, "", "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("EstElig", Function() c.GetEstimatedEligCompRptdPartReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("PkgCost", Function() c.GetFoodInstrumentPackageCostReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("Minority", Function() c.GetMinorityHealthSurveyReportData(InvokedFromTypeEnum.WIC, m, y, "", StateOfficeReportEnum.State, "State")))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("ByCatPri", Function() c.GetParticipationByPriorityCategoryEthnicityReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State, "", "")))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("ProcStats", Function() c.GetParticipationProcStatsReportData(ym, InvokedFromTypeEnum.WIC, "", "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("FIExp", Function() c.GetRdmdFIExpendituresReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("RdmdPri", Function() c.GetRdmdParticipationPrioritySummaryReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("RdmdUndup", Function() c.GetRdmdParticipationUnduplicatedYearlyReportData(ym, InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("RptUndup", Function() c.GetReportedPaticipantionUndupYearlyReportData(InvokedFromTypeEnum.WIC, m, y, "", StateOfficeReportEnum.State, "State")))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("UndupCal", Function() c.GetUnduplicatedEnrollmentYearlyCalendarReportData(ym, InvokedFromTypeEnum.WIC)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("UndupFed", Function() c.GetUnduplicatedEnrollmentYearlyFederalReportData(ym, InvokedFromTypeEnum.WIC)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("UndupSt", Function() c.GetUnduplicatedEnrollmentYearlyStateReportData(ym, InvokedFromTypeEnum.WIC)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("RedMonthly", Function() c.GetUnduplicatedRedemptionMonthlyReportData(InvokedFromTypeEnum.WIC, m, y, "", StateOfficeReportEnum.State, "State")))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("EBTRecon", Function() ServiceInstance.FoodInstrumentServices().GetEBTReconciliationData(Today.AddDays(-30), Today)))
        calls.Add(New KeyValuePair(Of String, Func(Of String))("Voucher", Function() ServiceInstance.FinancialServices().LoadAgencyVoucherAudit("010", Today.AddDays(-30), Today)))
        Dim log As New Text.StringBuilder()
        For Each kv In calls
            Try
                Dim xml As String = kv.Value()()
                Dim rows As String = ""
                Try
                    If kv.Key = "Voucher" OrElse kv.Key = "EBTRecon" Then
                        Dim ds As New DataSet()
                        ds.ReadXml(New IO.StringReader(xml))
                        rows = String.Join(",", ds.Tables.Cast(Of DataTable)().Select(Function(t) t.TableName & "=" & t.Rows.Count))
                        log.AppendLine(kv.Key & " OK " & rows)
                        Continue For
                    End If
                    Dim d = Read(xml)
                    rows = d.ReportName & " " & String.Join(",", d.GetReportData().Tables.Cast(Of DataTable)().Select(Function(t) t.TableName & "=" & t.Rows.Count))
                Catch ex As Exception
                    rows = "read: " & ex.Message
                End Try
                log.AppendLine(kv.Key & " OK " & rows)
            Catch ex As Exception
                log.AppendLine(kv.Key & " FAIL " & ex.Message.Replace(vbLf, " ").Substring(0, Math.Min(600, ex.Message.Length)))
            End Try
        Next
        IO.File.WriteAllText("/tmp/h50a-probe.txt", log.ToString())
    End Sub

End Class
