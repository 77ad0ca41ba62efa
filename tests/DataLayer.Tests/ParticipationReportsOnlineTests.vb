Imports WIC.ServiceAgents

''' <summary>
''' The state office report list walked on screen: Participation Processing Statistics at a clinic and
''' Redeemed Participation High Risk Priority Goal's estimated eligibles, asked of the web services stand-in as the window
''' asks them, on the rows the month end writes.
''' </summary>
Public Class ParticipationReportsOnlineTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    Private Sub Exec(ByVal sql As String, ParamArray ByVal values() As Object)
        mServices.NewCentralHelper().ExecuteNonQuery(String.Format(sql, values))
    End Sub

    Private Shared Function ReportRows(ByVal xml As String) As DataRow()
        Dim data As New WIC.Reporting.ReportData()
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))
        Return data.GetReportData().Tables(0).Rows.Cast(Of DataRow)().ToArray()
    End Function

    ''' <summary>The clinic chosen gets its own rows (it got the state's); the close-out month's unused-instrument count.</summary>
    <Fact>
    Public Sub ParticipationProcessingStatisticsOfAClinicCountsThatClinic()
        Dim closeOut As Date = CDate(mServices.NewCentralHelper().ExecuteScalar("SELECT CLOSEMONTHENDDT FROM PROCESSCONTROL"))
        For Each p In {("S0000001", "011", 3, 1), ("S0000002", "011", 3, 3), ("S0000003", "012", 2, 0)}
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, COUNTFIISSUED, COUNTFIPRESENTED, COUNTFIVOIDED, RPTEDTHISMONTH, RDMDTHISMONTH) VALUES ({0:yyyyMM}, '{1}', '0', '010', '{2}', 'C', '3', {3}, {4}, 0, 'Y', 'Y')", closeOut, p.Item1, p.Item2, p.Item3, p.Item4)
        Next
        Dim rows = ReportRows(ServiceInstance.CaseLoadServices().GetParticipationProcStatsReportData(Today.ToString("yyyyMM"), WIC.Common.InvokedFromTypeEnum.WIC, "010", "011", WIC.Common.StateOfficeReportEnum.Clinic))
        Assert.Equal({"010:011"}, rows.Select(Function(r) r("AgencyId") & ":" & r("SvcSiteId")).Distinct())
        Assert.Equal(1, CInt(rows.Single(Function(r) CStr(r("SortCode")) = "TT")(MonthName(closeOut.Month, True) & "Cnt")))
    End Sub

    ''' <summary>Each redeemed priority's estimate is the agency's eligibles of the fiscal year of its month.</summary>
    <Fact>
    Public Sub RedeemedHighRiskPriorityGoalShowsTheAgencysEstimatedEligibles()
        Dim month As New Date(Today.Year, Today.Month, 1)
        Exec("INSERT INTO AGENCYELIGIBLES (FISCALYEARID, AGENCYID, PRIORITY1, PRIORITY2) VALUES ('{0}', '010', 60, 20)", month.AddMonths(3).Year)
        For Each p In {("G0000001", "1"), ("G0000002", "2")}
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, RDMDTHISMONTH) VALUES ({0:yyyyMM}, '{1}', '0', '010', '011', 'I', '{2}', 'Y')", month, p.Item1, p.Item2)
        Next
        Dim rows = ReportRows(ServiceInstance.CaseLoadServices().GenerateRedeemedHighRiskPriority(month.Month, month.Year, "010", WIC.Common.StateOfficeReportEnum.Agency, WIC.Common.InvokedFromTypeEnum.WIC))
        Assert.Equal({"1:60", "2:20"}, rows.Select(Function(r) CStr(r("Priority")) & ":" & CInt(r("EstCnt"))))
    End Sub

End Class

''' <summary>
''' Referrals from WIC to Outside Agencies (the state office report list): V_REFRRAL, which 055 GetReferrals searches,
''' lists each program of the referral contacts the folder's Referrals tab saves, at the contact's agency and clinic.
''' </summary>
Public Class ReferralReportViewTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub ReferralsReportListsTheProgramsOfTheClinicsReferrals()
        Exec("INSERT INTO REFERRALCONTACT (STATEWICID, REFERRALDATE, AGENCYID, SERVICESITEID) VALUES ('20000551', '2026-12-10', '010', '011'), ('20000552', '2026-12-10', '010', '012')")
        Exec("INSERT INTO REFERRALCONTACTITEM (STATEWICID, REFERRALDATE, STATELOCAL, PROGRAMID, ORGANIZATIONID) VALUES ('20000551', '2026-12-10', 'S', 2, 1), ('20000552', '2026-12-10', 'S', 1, 1)")
        Dim items = New WIC.Participant.ParticipantManager().GetReferrals("010", {"011"}, New Date(2026, 12, 1), New Date(2026, 12, 31)).Cast(Of WIC.Participant.ReferralContactReportListItem)()
        Assert.Equal({"20000551:Food bank:Central Agency:Central Clinic"}, items.Select(Function(i) i.StateWicId & ":" & i.StateProgram & ":" & i.AgencyName & ":" & i.ServiceSiteName))
    End Sub

End Class
