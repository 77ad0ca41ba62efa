''' <summary>
''' P8 the state office report list: the breast pump reports read views over the issues the breastfeeding
''' windows write (INVENTORYISSUED, CUSTOMER, INVENTORYITEM, INVENTORYRETURNEDITEM): Breast Pump Issuance
''' (V_Inventory_Issued), Supplies Issuance (V_INVENTORY_ISSUED_NON_TRACKED_ITEMS), Returned to Manufacturer
''' (V_INVENTORY_RETURNED_TO_MANUFACTURER), Loaned to Locations (V_SO_BREASTPUMPS_LOANED_LOCATIONS); and Dual Enrollment
''' (V_DUAL_ENROLLMENT over DUPLICATEENROLLPARTICIPATION and the members).
''' </summary>
Public Class BreastPumpReportViewTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' Seeds one participant issue from one id. For example, 5551 gives household 10005551, member
    ''' 20005551 and customer 5551. A serial also adds item 5551 at location 2 with status 'I'.
    ''' Every issue has quantity 3.
    ''' </summary>
    Private Sub IssueToParticipant(id As Integer, inventoryId As Integer, serialNbr As String, issuedDate As String)
        AddHousehold("1000" & id)
        AddMember("2000" & id, "1000" & id, "Mia", New Date(1994, 2, 2), "B")
        Exec("INSERT INTO CUSTOMER (CUSTOMERID, TYPE, STATEWICID) VALUES ({0}, 'P', '2000{0}')", id)
        If serialNbr IsNot Nothing Then Exec("INSERT INTO INVENTORYITEM (INVENTORYITEMID, INVENTORYID, SERIALNBR, INVENTORYLOCATIONID, STATUS) VALUES ({0}, {1}, '{2}', 2, 'I')", id, inventoryId, serialNbr)
        ' The item id goes in unquoted, so either the bare NULL keyword or the id's digits land in
        ' the statement.
        Exec("INSERT INTO INVENTORYISSUED (INVENTORYISSUEDID, INVENTORYID, INVENTORYITEMID, CUSTOMERID, ISSUEDDATE, QUANTITY) VALUES ({0}, {1}, {2}, {0}, '{3}', 3)", id, inventoryId, If(serialNbr Is Nothing, "NULL", id.ToString), issuedDate)
    End Sub

    <Fact>
    Public Sub BreastPumpIssuanceListsThePumpIssuedToAParticipantOfTheClinic()
        IssueToParticipant(5551, 901, "BP-5551", "2032-05-10")

        ' The site list is a single element, agency and site joined by a comma. The May 2032
        ' window covers the 2032-05-10 issue.
        Dim items = New WIC.Breastfeeding.BreastFeedingManager().GetBreastpumpIssueListItems({"010,011"}, "E", "M", New Date(2032, 5, 1), New Date(2032, 5, 31), False)

        Assert.Equal({"BP-5551:20005551"}, items.Cast(Of WIC.Breastfeeding.BreastpumpIssueListItem).Select(Function(i) i.SerialNumber & ":" & i.StateWicId))
    End Sub

    <Fact>
    Public Sub SuppliesIssuanceListsTheUntrackedItemsIssued()
        IssueToParticipant(5552, 902, Nothing, "2032-06-10")

        Dim items = New WIC.Breastfeeding.BreastFeedingManager().GetBFSupplyIssueListItems({"011"}, New Date(2032, 6, 1), New Date(2032, 6, 30))

        ' Quantity 3 is the fixed quantity that IssueToParticipant writes on every issue.
        Assert.Equal({"20005552:3"}, items.Cast(Of WIC.Breastfeeding.BFSupplyIssueListItem).Select(Function(i) i.StateWicId & ":" & i.Quantity))
    End Sub

    <Fact>
    Public Sub ReturnedToManufacturerListsThePumpReturnedWithAReturnedItem()
        IssueToParticipant(5553, 901, "BP-5553", "2032-07-01")
        Exec("INSERT INTO INVENTORYRETURNEDITEM (INVENTORYRETURNEDITEMID, PRODUCTID, RETURNEDDATE, NOTES, SERIALNBR, QUANTITY) VALUES (5553, 901, '2032-07-14', 'Cracked motor', 'BP-5553', 1)")
        ' The issue is linked to returned item 5553. Its NOTES are expected as the damage
        ' description, and reason code '1' is expected to read as "Defective".
        Exec("UPDATE INVENTORYISSUED SET RETURNEDITEMID = 5553, RETURNEDDATE = '2032-07-12', RETURNEDREASONCD = '1' WHERE INVENTORYISSUEDID = 5553")

        Dim items = New WIC.Breastfeeding.BreastFeedingManager().GetBreastpumpReturnedToManufacturerListItems({"011"}, New Date(2032, 7, 1), New Date(2032, 7, 31))

        Assert.Equal({"20005553:Cracked motor:Defective"}, items.Cast(Of WIC.Breastfeeding.BreastpumpReturnedToManufacturerListItem).Select(Function(i) i.StateWicId & ":" & i.DescriptionOfDamage & ":" & i.ReturnedReason))
    End Sub

    <Fact>
    Public Sub LoanedToLocationsListsThePumpOnLoanFromTheClinic()
        ' No issue or customer is seeded here; the pump's status 'L' and its LOANEDLOCATION alone
        ' must put it on the loaned list.
        Exec("INSERT INTO INVENTORYITEM (INVENTORYITEMID, INVENTORYID, SERIALNBR, INVENTORYLOCATIONID, STATUS, STATUSDATE, LOANEDLOCATION) VALUES (5554, 901, 'BP-5554', 2, 'L', '2032-08-01', 'County Hospital')")

        Dim items = New WIC.Breastfeeding.BreastFeedingManager().GetBreastpumpLoanedLocations({"011"})

        Assert.Equal({"BP-5554:County Hospital"}, items.Cast(Of WIC.Breastfeeding.BreastpumpLoanedLocation).Select(Function(i) i.PumpId & ":" & i.LocationName))
    End Sub

    <Fact>
    Public Sub DualEnrollmentListsThePairsOfThePrintMonthWithTheirMembersClinics()
        AddHousehold("10005561")
        AddMember("20005561", "10005561", "Nia", New Date(2024, 1, 5), "C")
        AddMember("20005562", "10005561", "Nia", New Date(2024, 1, 5), "C")
        ' DUALENROLLPRINTCYM 203209 is year 2032 followed by month 09, matching the arguments 9
        ' and 2032 below.
        Exec("INSERT INTO DUPLICATEENROLLPARTICIPATION (STATEWICID1, LASTNAME1, FIRSTNAME1, STATEWICID2, LASTNAME2, FIRSTNAME2, DUALENROLLPRINTCYM) VALUES ('20005561', 'Lee', 'Nia', '20005562', 'Lee', 'Nia', 203209)")

        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetDualEnrollmentItems(9, 2032)

        ' The agency, site and address are not in the pair row, so the expected 010, 011 and "5
        ' Elm Street" must come from the members seeded through AddHousehold and AddMember.
        Assert.Equal({"20005561:010:011:20005562:5 Elm Street"}, items.Cast(Of WIC.CaseloadMgmt.DualEnrollmentListItem).Select(Function(i) i.StateWicId1 & ":" & i.AgencyId1 & ":" & i.ServiceSiteId1 & ":" & i.StateWicId2 & ":" & i.Address2))
    End Sub

End Class
