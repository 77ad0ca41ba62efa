''' <summary>
''' P8 the state office report list (entries A to L): Generate Dual Participation File (CaseLoadManager's query
''' text from V_DUAL_PARTICIPATION) Breast Pump Issuance to Breastfeeding Counselors (V_Inventory_Issued's BFCounselorId) Income Guidelines
''' (V_INCOME_GUIDELINES) and List of Items Paid without Issuance (V_ITEMS_PAID_WITHOUT_ISSUANCE).
''' </summary>
Public Class DualParticipationAndIncomeReportTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub DualParticipationFileListsTheRedeemedSetsOfThePeriod()
        AddHousehold("10000551")
        AddMember("20000551", "10000551", "Dora", New Date(1995, 3, 8), "P")
        ' Sets 551 and 552 are for the first participation month and set 553 for the next.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE) VALUES (551, '20000551', '010', '011', 'P', '2025-07-01', '202507', '2025-07-05', '2025-08-04'), (552, '20000551', '010', '011', 'P', '2025-07-01', '202507', '2025-07-06', '2025-08-05'), (553, '20000551', '010', '011', 'P', '2025-08-01', '202508', '2025-08-05', '2025-09-04')")
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, PAIDAMT, PAIDDATE) VALUES (551, 551, 'D0000551', 12.5, '2025-07-10'), (552, 552, 'D0000552', NULL, NULL), (553, 553, 'D0000553', 9, '2025-08-10')")

        ' Of the three instruments, only 551 is paid within the range. 552 has no paid amount or
        ' date, and 553 was paid in the following month, so one item remains.
        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetDualParticipationFileItems(New Date(2025, 7, 1), New Date(2025, 7, 31))

        Assert.Equal({"20000551:Dora:Capital City:202507:07/10/2025"}, items.Cast(Of WIC.CaseloadMgmt.DualParticipationFileListItem).Select(Function(i) i.StateWicId & ":" & i.FirstName & ":" & i.City & ":" & i.Participationdate & ":" & i.PaidDate.ToString("MM/dd/yyyy")))
    End Sub

    <Fact>
    Public Sub BreastPumpIssuanceToCounselorsKeepsTheIssuesWithACounselor()
        Exec("INSERT INTO BFCOUNSELOR (BFCOUNSELORID, LASTNAME, FIRSTNAME) VALUES (5, 'Helper', 'Ann')")
        ' Only customer 551 has a counselor (5). Customer 552 has NULL, so its issued pump must be
        ' dropped.
        Exec("INSERT INTO CUSTOMER (CUSTOMERID, TYPE, BFCOUNSELORID) VALUES (551, 'C', 5), (552, 'N', NULL)")
        Exec("INSERT INTO INVENTORYITEM (INVENTORYITEMID, INVENTORYID, SERIALNBR, INVENTORYLOCATIONID, STATUS) VALUES (551, 901, 'BP-551', 2, 'I'), (552, 901, 'BP-552', 2, 'I')")
        Exec("INSERT INTO INVENTORYISSUED (INVENTORYISSUEDID, INVENTORYID, INVENTORYITEMID, CUSTOMERID, ISSUEDDATE, QUANTITY) VALUES (551, 901, 551, 551, '2026-12-10', 1), (552, 901, 552, 552, '2026-12-11', 1)")

        Dim items = New WIC.Breastfeeding.BreastFeedingManager().GetBreastpumpIssueToBFCounselorsListItems({"011"}, "M", "E", New Date(2026, 12, 1), New Date(2026, 12, 16))

        ' The expected single entry pairs pump BP-551 with its counselor's last name.
        Assert.Equal({"BP-551:Helper"}, items.Cast(Of WIC.Breastfeeding.BreastpumpIssueToBFCounselorsListItem).Select(Function(i) i.SerialNumber & ":" & i.BFCounselorLastName))
    End Sub

    <Fact>
    Public Sub IncomeGuidelinesGiveThePovertyLevelsOfTheFiscalYearsIncomeLimits()
        ' Only the annual amounts enter the expected values; they stand at 185 percent of poverty.
        Exec("INSERT INTO INCOMEELIGIBILITYAMOUNT (FISCALYEAR, HOUSEHOLDSIZE, ANNUALAMOUNT, MONTHLYAMOUNT, WEEKLYAMOUNT) VALUES ('2031', 1, 37000, 3084, 712), ('2031', 2, 50000, 4167, 962)")

        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetIncomeGuidelineItems("2031")

        ' For size 1, 37000 / 1.85 = 20000, then 20000 × 1.33 = 26600 and × 1.7 = 34000. For size
        ' 2, 50000 / 1.85 ≈ 27027.03, giving 27027, 35946 and 45946 after rounding. OrderBy makes
        ' the check independent of row order.
        Assert.Equal({"1:20000:26600:34000:37000", "2:27027:35946:45946:50000"}, items.Cast(Of WIC.CaseloadMgmt.IncomeGuidelineListItem).OrderBy(Function(i) i.HouseholdSize).Select(Function(i) i.HouseholdSize & ":" & i.Poverty100 & ":" & i.Poverty133 & ":" & i.Poverty170 & ":" & i.Poverty185))
    End Sub

    <Fact>
    Public Sub ItemsPaidWithoutIssuanceAreTheMonthsPaidInstrumentsNoSetIssued()
        AddHousehold("10000561")
        AddMember("20000561", "10000561", "Rita", New Date(1996, 4, 4), "P")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, PARTICIPATIONDATE) VALUES (561, '20000561', '010', '011', 'P', '203103')")
        ' Instrument 561 has an existing set. 562 points at a set that was never inserted. 563
        ' also has no set but no paid date either.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, PAIDAMT, PAIDDATE) VALUES (561, 561, 'P0000561', 20, '2031-03-05'), (562, 99561, 'P0000562', 18, '2031-03-06'), (563, 99562, 'P0000563', 7, NULL)")

        Dim items = New WIC.FoodInstruments.FoodInstrumentsManager().GetListOfPaidItemsWithoutIssuance(3, 2031)

        ' Only 562 is both paid in the month and without an issued set; its amount appears with
        ' two decimals.
        Assert.Equal({"P0000562:18.00"}, items.Cast(Of WIC.FoodInstruments.PaidWithoutIssuanceListItem).Select(Function(i) i.SerialNo & ":" & i.PaidAmount))
    End Sub

End Class
