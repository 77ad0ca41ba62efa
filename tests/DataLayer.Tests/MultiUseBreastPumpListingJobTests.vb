''' <summary>
''' ParticipantList (state office) > Activities > Manage Inventory > Breastfeeding Inventory Reports > Multiple-use
''' Breast Pump Detail Listing and Breast Pumps Pending Receipt (025 frmBreastfeedingInventoryReports) and Manage Orders > Print Order (025 frmManageOrders),
''' through 051 InventoryManager.
''' </summary>
Public Class MultiUseBreastPumpListingJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        server.UseAsLocalDatabase()
    End Sub

    ''' <summary>The listing holds each tracked multi-user pump with its clinic and status (the shipped pumps AM1001 and AM1002, consigned to the Central Clinic).</summary>
    <Fact>
    Public Sub TheListingHoldsEachMultiUserPumpWithItsClinicAndStatus()
        Dim items = New WIC.Inventory.InventoryManager().GetMultipleUseBreastpumpDetailListItems()

        Dim listed = items.Cast(Of WIC.Inventory.MultiuseBreastpumpDetailListItem)().Select(Function(i) i.BreastPumpId & " " & i.ServiceSiteName & " " & i.InventoryStatus).OrderBy(Function(s) s).ToArray()
        Assert.Equal({"AM1001 Central Clinic Consigned", "AM1002 Central Clinic Consigned"}, listed)
    End Sub

    ''' <summary>The order form holds each line of the order: two pumps of the order's packaging at their estimated cost.</summary>
    <Fact>
    Public Sub TheOrderFormHoldsEachLineOfTheOrder()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO ORDERREQUEST (ORDERREQUESTID, EXTERNALVENDORID, ORDERDATE, STATUS) VALUES (5301, 1, '2026-12-16', '1')")
        helper.ExecuteNonQuery("INSERT INTO ORDERPACKAGING (PRODUCTID, PACKAGING, PACKAGEQUANTITY, ESTIMATEDPRICE) VALUES (901, 'CA', 1, 150), (902, 'CA', 5, 40)")
        helper.ExecuteNonQuery("INSERT INTO ORDERITEM (ORDERREQUESTID, ORDERITEMID, PRODUCTID, PACKAGING, QUANTITY, ESTIMATEDCOSTEACH, ESTIMATEDCOST, STATUS) VALUES (5301, 1, 901, 'CA', 2, 150, 300, '1'), (5301, 2, 902, 'CA', 3, 39.95, 119.85, '1')")

        Dim lines = New WIC.Inventory.InventoryManager().GetOrderFormInfo(5301).OrderItemReportListItems

        Dim listed = lines.Cast(Of WIC.Inventory.OrderItemReportListItem)().Select(Function(l) l.BrandType & " " & l.LineItemQtyOrdered & "x" & l.OrderPackagingQty & " @" & l.EstimatedCostEach).OrderBy(Function(x) x).ToArray()
        Assert.Equal({"Collection Kit 3x5 @39.95", "Double Pump 2x1 @150.00"}, listed)
    End Sub

    ''' <summary>Pending receipts list the multi-user pumps of an order not yet all received; an order received in full is not listed.</summary>
    <Fact>
    Public Sub PendingReceiptsListTheOrderedPumpsNotYetReceived()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO ORDERREQUEST (ORDERREQUESTID, EXTERNALVENDORID, ORDERDATE, STATUS) VALUES (5311, 1, '2026-12-16', '1'), (5312, 1, '2026-12-16', '1')")
        helper.ExecuteNonQuery("INSERT INTO ORDERITEM (ORDERREQUESTID, ORDERITEMID, PRODUCTID, PACKAGING, QUANTITY, ESTIMATEDCOSTEACH, STATUS) VALUES (5311, 1, 901, 'CA', 4, 150, '1'), (5312, 1, 901, 'CA', 1, 150, '1')")
        helper.ExecuteNonQuery("INSERT INTO ORDERITEMRECEIVED (ORDERITEMRECEIVEDID, ORDERREQUESTID, ORDERITEMID, QUANTITY, RECEIVEDDATE) VALUES (5311, 5311, 1, 1, '2026-12-16'), (5312, 5312, 1, 1, '2026-12-16')")

        Dim pending = New WIC.Inventory.InventoryManager().GetBreastPumpPendingReceiptsListItems("M")

        Assert.Equal({"5311: 1 of 4"}, pending.Cast(Of WIC.Inventory.BreastPumpPendingReceiptsListItem)().Where(Function(p) p.OrderNumber > 5310).Select(Function(p) p.OrderNumber & ": " & p.LineItemQtyReceived & " of " & p.LineItemQtyOrdered).ToArray())
    End Sub

End Class
