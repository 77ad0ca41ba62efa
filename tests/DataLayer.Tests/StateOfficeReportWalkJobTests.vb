''' <summary>
''' The state office report list walked on data with rows: Formula Usage reads its query from the text
''' of V_FORMULA_USAGE_ITEMS (044 CaseLoadManager.GetFormualUsageItems, as the services stand-in hands it on); Voided Food
''' Instruments reads V_VOIDED_FOODINSTRUMENTS (050 FoodInstrumentsManager.GetVoidedFoodInstruments); Food Instrument
''' Redemption the query text of V_FI_RECS_SQLTEXT (044 CaseLoadManager.GetFIRedemptions); Waiting List Summary
''' V_WAITINGLISTSUMMARY (055 ParticipantManager.GetWaitingPriorities).
''' </summary>
Public Class StateOfficeReportWalkJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' The shared StandInServer fixture goes to ClinicJobTestBase, whose AddHousehold, AddMember
    ''' and Exec helpers put each test's rows into the database the managers read.
    ''' </summary>
    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub FormulaUsageListsTheFormulaIssuedAndRedeemedInTheMonth()
        AddHousehold("10000501")
        AddMember("20000501", "10000501", "Ivy", New Date(2026, 9, 1), "I", 501, New Date(2027, 8, 31))
        ' Two benefit sets for Ivy: 501 in participation month 202612 and 502 in 202611. Only the
        ' December set should reach the December report.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE) VALUES (501, '20000501', '010', '011', 'I', '2026-12-01', 202612), (502, '20000501', '010', '011', 'I', '2026-11-01', 202611)")
        ' Set 501 holds instrument 501, paid 31 on 2026-12-05, and instrument 502, unpaid.
        ' Instrument 503 belongs to the November set, so its 30 must not be counted.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE) VALUES (501, 501, 'F0000501', 'QF1', 31, '2026-12-05'), (502, 501, 'F0000502', 'QF1', NULL, NULL), (503, 502, 'F0000503', 'QF1', 30, '2026-11-05')")
        ' Every instrument carries distribution item 203, the item code passed to
        ' GetFormualUsageItems below.
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID) VALUES (501, 203, 9, 103), (502, 203, 9, 103), (503, 203, 9, 103)")

        ' Agency "010" and item "203" are passed for December 2026. The two "(all)" arguments are
        ' passed as the report list passes them.
        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetFormualUsageItems("010", "(all)", "(all)", "203", 12, 2026).Cast(Of WIC.CaseloadMgmt.FormulaUsageListItem)()
        ' Traced result: two QF1 instruments issued in December, one redeemed, 31 paid. The filter
        ' on Ivy keeps rows from other tests' data in the shared server out of the check.
        Assert.Equal({"202612:I:QF1:2:1:31:Ivy:011"}, items.Where(Function(i) i.FirstName = "Ivy").Select(Function(i) i.ParticipationDate & ":" & i.WicStatusCode & ":" & i.FoodInstrumentType & ":" & i.FITypeNumIssued & ":" & i.FITypeRedeemed & ":" & CInt(i.FIAmountRedeemed) & ":" & i.FirstName & ":" & i.ServiceSiteId))
    End Sub

    <Fact>
    Public Sub VoidedFoodInstrumentsListTheMonthsVoidsOfTheAgencyWithTheirReason()
        AddHousehold("10000511")
        AddMember("20000511", "10000511", "Carl", New Date(2024, 10, 1), "C")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE) VALUES (511, '20000511', '010', '011', 'C', '2026-12-01', 202612)")
        ' Only 511 is voided in December 2026. 512 was voided on 2026-11-30, a month early, and
        ' 513 is not voided, so exactly one row is expected.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, VOIDEDDATE, VOIDREASON) VALUES (511, 511, 'V0000511', '2026-12-09', '2'), (512, 511, 'V0000512', '2026-11-30', '1'), (513, 511, 'V0000513', NULL, NULL)")

        ' The report is asked for by clinic for agency "010". The agency name in the expected row
        ' comes from reference data, not from this test.
        Dim items = New WIC.FoodInstruments.FoodInstrumentsManager().GetVoidedFoodInstruments(12, 2026, StateOfficeReportEnum.Clinic, "010").Cast(Of WIC.FoodInstruments.VoidedFIListItem)()
        ' VoidedReasonCode is expected to carry the reason's description rather than the stored
        ' code '2'.
        Assert.Equal({"010:Central Agency:Damaged:2026-12-09"}, items.Select(Function(i) i.AgencyId & ":" & i.AgencyName & ":" & i.VoidedReasonCode & ":" & i.VoIdedDate.ToString("yyyy-MM-dd")))
    End Sub

    <Fact>
    Public Sub FoodInstrumentRedemptionCountsTheMonthsInstrumentsIssuedAndPaidByType()
        AddHousehold("10000521")
        AddMember("20000521", "10000521", "Carl", New Date(2024, 10, 1), "C")
        ' Both sets are status C and priority 3. Set 522 is for November and must drop out of the
        ' December counts.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, ISSUEDDATE, PARTICIPATIONDATE) VALUES (521, '20000521', '010', '011', 'C', '3', '2026-12-01', 202612), (522, '20000521', '010', '011', 'C', '3', '2026-11-01', 202611)")
        ' December QC1: 521 paid 12.25 and 522 unpaid, giving 2 issued and 1 redeemed. December
        ' QC2: 523 paid 4, giving 1 and 1. The totals over types are 3 issued and 2 redeemed. 524
        ' is November's.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE) VALUES (521, 521, 'R0000521', 'QC1', 12.25, '2026-12-08'), (522, 521, 'R0000522', 'QC1', NULL, NULL), (523, 521, 'R0000523', 'QC2', 4, '2026-12-09'), (524, 522, 'R0000524', 'QC1', 9, '2026-11-09')")

        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetFIRedemptions("010", "011", "C", "", 12, 2026).Cast(Of WIC.CaseloadMgmt.FIRedemptionListItem)()
        ' Sorting by FIType fixes the row order for the comparison. The types are expected back
        ' with a "00" prefix.
        Assert.Equal({"00QC1:2:1:12.25:3:2", "00QC2:1:1:4.00:3:2"}, items.OrderBy(Function(i) i.FIType).Select(Function(i) i.FIType & ":" & i.FITypeNumIssued & ":" & i.FITypeRedeemed & ":" & i.FIAmountRedeemed.ToString("0.00") & ":" & i.TotalFIIssued & ":" & i.TotalFIRedeemed))
    End Sub

    <Fact>
    Public Sub WaitingListSummaryCountsTheApplicantsOnTheListByPriorityAndStatus()
        AddHousehold("10000531")
        AddMember("20000531", "10000531", "Carl", New Date(2024, 10, 1), "C")
        AddMember("20000532", "10000531", "Ivy", New Date(2026, 9, 1), "I")
        AddMember("20000533", "10000531", "Cora", New Date(2023, 10, 1), "C")
        ' All three wait at priority 5, but Cora's entry has a REASONREMOVED. The summary should
        ' then count one C (Carl), one I (Ivy) and no P.
        Exec("INSERT INTO WAITINGLIST (STATEWICID, ADDEDDATE, PRIORITY, REASONREMOVED) VALUES ('20000531', '2026-12-01', '5', NULL), ('20000532', '2026-12-01', '5', NULL), ('20000533', '2026-12-01', '5', '1')")

        Dim items = New WIC.Participant.ParticipantManager().GetWaitingPriorities().Cast(Of WIC.Participant.WaitingPriorityListItem)()
        ' Only priority 5 is checked, for clinic 011, so waiting-list rows from other data do not
        ' enter the comparison.
        Assert.Equal({"011:5:1:1:0"}, items.Where(Function(i) i.Priority = "5").Select(Function(i) i.ClinicId & ":" & i.Priority & ":" & i.TotalC & ":" & i.TotalI & ":" & i.TotalP))
    End Sub
End Class
