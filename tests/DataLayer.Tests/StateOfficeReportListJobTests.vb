Imports WIC.ServiceAgents
Imports WIC.Common

''' <summary>
''' The state office's report list (062 frmStateOfficeReportList): its caseload, enrollment, participation and redemption
''' reports and its agency check audit, asked of the central web services stand-in as the window asks them, on the rows
''' the month end writes, and read back as the window reads them.
''' </summary>
Public Class StateOfficeReportListJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn
    Private ReadOnly mMonth As Date = New Date(Today.Year, Today.Month, 1)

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

    ''' <summary>
    ''' Reported Participation High-Risk Outreach (uspHighRiskOutreach): the state's participants reported this month,
    ''' by WIC status and priority, each priority's share of the status.
    ''' </summary>
    <Fact>
    Public Sub HighRiskOutreachCountsTheMonthsReportedParticipantsByPriority()
        For Each p In {("H0000001", "1"), ("H0000002", "1"), ("H0000003", "4")}
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, RPTEDTHISMONTH) VALUES ({0:yyyyMM}, '{1}', '0', '010', '011', 'C', '{2}', 'Y')", mMonth, p.Item1, p.Item2)
        Next
        Dim rows = ReportRows(ServiceInstance.CaseLoadServices().GenerateHighRiskOutReach(mMonth.Month, mMonth.Year, "", "", "", StateOfficeReportEnum.State, 3, InvokedFromTypeEnum.WIC))
        Dim month As String = MonthName(mMonth.Month, True)
        Assert.Equal({"ZZZ:C:1:2:66.7", "ZZZ:C:4:1:33.3"}, rows.Where(Function(r) CStr(r("WicStatus")) = "C").Select(Function(r) r("AgencyID") & ":" & r("WicStatus") & ":" & r("Priority") & ":" & r(month & "Cnt") & ":" & CDec(r(month & "Pct")).ToString("0.0")))
    End Sub

    ''' <summary>
    ''' Unduplicated Enrollment-Yearly (Calendar Year): the calendar year's participants first enrolled this month, once
    ''' each (the report drops its work table twice; the second drop finds none).
    ''' </summary>
    <Fact>
    Public Sub UnduplicatedEnrollmentOfTheCalendarYearCountsEachParticipantOnce()
        For Each id In {"U0000001", "U0000002"}
            Exec("INSERT INTO CaseloadCountUndupCalendar (FiscalYear, StateWICID, EnrollPartCYM, EnrollPartAgencyID, EnrollPartWICStatus, ReportedPartCYM) VALUES ({0:yyyy}, '{1}', {0:yyyyMM}, '010', 'C', {0:yyyyMM})", mMonth, id)
        Next
        Dim rows = ReportRows(ServiceInstance.CaseLoadServices().GetUnduplicatedEnrollmentYearlyCalendarReportData(mMonth.ToString("yyyyMM"), InvokedFromTypeEnum.WIC))
        Assert.Equal(2, CInt(rows.Single()(MonthName(mMonth.Month, True) & "EnrCnt")))
    End Sub

    ''' <summary>
    ''' Agency Check Audit Report: each instrument the agency's clinics issued in the range with its participant and
    ''' household, whether voided; each participant once in the summary.
    ''' </summary>
    <Fact>
    Public Sub AgencyCheckAuditListsTheInstrumentsIssuedInTheRangeAndTheirParticipants()
        Exec("INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, MAILCITY, ZIPCODE, HOUSEHOLDSIZE) VALUES ('A0000001', '1 Elm St', 'Springfield', '12345', 3)")
        Exec("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, WICSTATUS, GENDER) VALUES ('A0000011', 'A0000001', '010', '011', 'C', 'F')")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, ISSUEDDATE, CREATEUSERID) VALUES (9901, 'A0000011', '010', '011', '{0:yyyy-MM-dd}', 'clinic1')", Today)
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, VOIDEDDATE) VALUES (9901, 9901, 'A9901', NULL), (9902, 9901, 'A9902', '{0:yyyy-MM-dd}')", Today)
        Dim data As New DataSet()
        data.ReadXml(New IO.StringReader(ServiceInstance.FinancialServices().LoadAgencyVoucherAudit("010", Today.AddDays(-1), Today)))
        Assert.Equal({"A9901:A0000011:Springfield:N", "A9902:A0000011:Springfield:Y"}, data.Tables("AgencyVouchersAudit").Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("MemberID")) = "A0000011").
            Select(Function(r) r("VoucherSerialNumber") & ":" & r("MemberID") & ":" & r("HouseholdCity") & ":" & r("VoidFlag")))
        Assert.Equal({"A0000011:3"}, data.Tables("VoucherAuditParticipants").Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("MemberID")) = "A0000011").Select(Function(r) r("MemberID") & ":" & r("HouseholdSize")))
    End Sub

    ''' <summary>
    ''' Caseload Management Projection System and Enrollment Monthly at the state: the month's projection figures the
    ''' month end wrote for the agency (its year and month kept as text), and the participants enrolled this month.
    ''' </summary>
    <Fact>
    Public Sub TheCaseloadReportsShowTheMonthsFiguresOfTheState()
        Exec("INSERT INTO CaseLoadProjection (AgencyID, ServiceSiteId, ReportYear, ReportMonth, EnrollmentCountISS, RptdPartISS) VALUES ('010', '011', '{0:yyyy}', '{0:MM}', 7, 5)", mMonth)
        For Each id In {"E0000001", "E0000002"}
            Exec("INSERT INTO CASELOADCOUNTENROLLMENT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, ENROLLEDTHISMONTH) VALUES ({0:yyyyMM}, '{1}', '0', '010', '011', 'C', '3', 'Y')", mMonth, id)
        Next
        Dim month As String = MonthName(mMonth.Month, True)
        Dim projection = ReportRows(ServiceInstance.CaseLoadServices().GetCaseloadProjectionReportData(InvokedFromTypeEnum.WIC, mMonth.Month, mMonth.Year, "", StateOfficeReportEnum.State, "State"))
        Assert.Equal({"010:7.00"}, projection.Where(Function(r) CStr(r("LineNumber")) = "03").Select(Function(r) r("AgencyId") & ":" & CDec(r(month & "Cnt")).ToString("0.00")))
        Dim enrollment = ReportRows(ServiceInstance.CaseLoadServices().GetEnrollmentMonthlyReportReportData(mMonth.ToString("yyyyMM"), InvokedFromTypeEnum.StateOffice, "", "", StateOfficeReportEnum.State))
        Assert.Equal({"ZZZ:C:3:2"}, enrollment.Select(Function(r) r("AgencyId") & ":" & r("WicStatus") & ":" & r("Priority") & ":" & r(month & "Cnt")))
    End Sub

    ''' <summary>
    ''' Caseload Management Projection System: each average redeemed check cost line shows the cost its label names.
    ''' </summary>
    <Fact>
    Public Sub TheCaseloadProjectionsAverageCostLinesShowTheCostsTheyName()
        Exec("INSERT INTO CaseLoadProjection (AgencyID, ServiceSiteId, ReportYear, ReportMonth, AvgRdmdFICost30D, AvgRdmdFICostCO) VALUES ('010', '012', '{0:yyyy}', '{0:MM}', 1.25, 2.5)", mMonth)
        Dim projection = ReportRows(ServiceInstance.CaseLoadServices().GetCaseloadProjectionReportData(InvokedFromTypeEnum.WIC, mMonth.Month, mMonth.Year, "", StateOfficeReportEnum.State, "State"))
        Assert.Equal({"AVG RDMD CHK COST-30D:1.25", "AVG RDMD CHK COST-C/O:2.50"}, projection.Where(Function(r) CStr(r("LineNumber")) = "09" OrElse CStr(r("LineNumber")) = "10").Select(Function(r) Trim(CStr(r("LineDescription"))) & ":" & CDec(r(MonthName(mMonth.Month, True) & "Cnt")).ToString("0.00")))
    End Sub

    ''' <summary>
    ''' Redeemed Food Instruments/Expenditures at the state: the month's redeemed dollars keep their cents.
    ''' </summary>
    <Fact>
    Public Sub RedeemedExpendituresKeepTheCentsOfTheMonthsRedeemedDollars()
        Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, COUNTFIREDEEMED, SUMFIREDEEMED) VALUES ({0:yyyyMM}, 'X0000001', '0', '010', '011', 'C', '3', 2, 12.34)", mMonth)
        Dim rows = ReportRows(ServiceInstance.CaseLoadServices().GetRdmdFIExpendituresReportData(mMonth.ToString("yyyyMM"), InvokedFromTypeEnum.WIC, "", StateOfficeReportEnum.State))
        Assert.Equal(12.34D, CDec(rows.Single()(MonthName(mMonth.Month, True) & "Dol")))
    End Sub

    ''' <summary>
    ''' EBT Issuance Reconciliation: the benefit items this system issued in the period, by household, category and
    ''' subcategory, read into the window's data set; the EBT processor has no record of them, a discrepancy.
    ''' </summary>
    <Fact>
    Public Sub EbtReconciliationListsTheIssuedItemsTheProcessorLacks()
        Exec("INSERT INTO HOUSEHOLD (HOUSEHOLDID) VALUES ('R0000001')")
        Exec("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, WICSTATUS) VALUES ('R0000011', 'R0000001', '010', '012', 'C')")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, ISSUEDDATE) VALUES (9951, 'R0000011', '010', '012', '{0:yyyy-MM-dd}')", Today)
        Exec("INSERT INTO FOODINSTRUMENTITEMDETAIL (DETAILITEMID, FOODINSTRUMENTID, FOODCATEGORYCD, FOODSUBCATEGORYCD, DISTRIBUTIONITEMID, ITEMQUANTITY, TRANSACTIONTYPEID, CREATEDTTM, HOUSEHOLDCHANGEEBTID, FOODINSTRUMENTSETID) VALUES (9951, 9951, '02', '00', 203, 3, '1', '{0:yyyy-MM-dd} 09:00:00', 0, 9951)", Today)
        Dim data As New WIC.FoodInstruments.dsEBTReconciliation()
        data.ReadXml(New IO.StringReader(ServiceInstance.FoodInstrumentServices().GetEBTReconciliationData(Today, Today.AddDays(1).AddMilliseconds(-1))))
        Assert.Equal({"R0000001:02:00:3"}, data.SpiritRecords.Select(Function(r) r.HouseHoldID & ":" & r.Category & ":" & r.SubCategory & ":" & CDec(r.Quantity).ToString("0")))
        Assert.Single(data.ReconciliationErrors)
    End Sub

    ''' <summary>
    ''' Reported Participation Monthly (uspReportedParticipationMonthly) for the month before: that month's reported
    ''' participants, none of the current month's.
    ''' </summary>
    <Fact>
    Public Sub ReportedParticipationMonthlyOfAnEarlierMonthCountsOnlyTheMonthsUpToIt()
        Dim earlier As Date = mMonth.AddMonths(-1)
        For Each p In {("M0000001", earlier), ("M0000002", mMonth)}
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, RPTEDTHISMONTH) VALUES ({0:yyyyMM}, '{1}', '0', '010', '011', 'I', '2', 'Y')", p.Item2, p.Item1)
        Next
        Dim rows = ReportRows(ServiceInstance.CaseLoadServices().GenerateHighRiskOutReach(earlier.Month, earlier.Year, "", "", "", StateOfficeReportEnum.State, 2, InvokedFromTypeEnum.WindowsClient))
        Assert.Equal({"ZZZ:1:0"}, rows.Where(Function(r) CStr(r("Priority")) = "2").Select(Function(r) r("AgencyID") & ":" & r(MonthName(earlier.Month, True) & "Cnt") & ":" & r(MonthName(mMonth.Month, True) & "Cnt")))
    End Sub

    ''' <summary>
    ''' Breastfeeding Duration - Currently Breastfeeding (062 BfDurationIsBfInvoker) by clinic: the dialog opens with its
    ''' Clinic(s) list showing from its first clinic, Central Clinic, the one it selects, and its Report Content buttons
    ''' captioned as the invoker names them.
    ''' </summary>
    <Fact>
    Public Sub TheBreastfeedingDurationDialogOpensShowingTheClinicItSelectsAndTheInvokersReportContent()
        Dim shown As String = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Using dialog As New WIC.Windows.Common.frmReportDialogBase(New WIC.Windows.Participant.BfDurationIsBfInvoker(CType(Nothing, Drawing.Icon)))
                    AddHandler dialog.Shown, Sub()
                                                 Dim clinics = dialog.ctlReportInput.lstClinic
                                                 shown = clinics.GetItemText(clinics.Items(clinics.TopIndex)) & ":" & String.Join(",", clinics.SelectedIndices.Cast(Of Integer)) &
                                                     ":" & dialog.ctlReportInput.Controls.Find("rdoGeneric1", True)(0).Text & "/" & dialog.ctlReportInput.Controls.Find("rdoGeneric2", True)(0).Text
                                                 dialog.Close()
                                             End Sub
                    Windows.Forms.Application.Run(dialog)
                End Using
            End Sub) With {.IsBackground = True}
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        Assert.True(ui.Join(60000))
        Assert.Equal("011 - Central Clinic:0:Standard/Healthy People Goals", shown)
    End Sub

End Class
