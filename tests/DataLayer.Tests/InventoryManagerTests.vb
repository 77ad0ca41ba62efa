Imports WIC.Inventory

Public Class InventoryManagerTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
    End Sub

    <Fact>
    Public Sub ConsigningUntrackedStockLowersTheQuantityOnHandAndAddsToTheLocation()
        mServer.UseAsLocalDatabase()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO INVENTORY (INVENTORYID, PRODUCTID, MANAGEINVENTORYQTY, QUANTITYINSTOCK, ISTRACKED) VALUES (1, 7, 'Y', 10, 'N')")
        helper.ExecuteNonQuery("INSERT INTO INVENTORYCONSIGNED (INVENTORYID, INVENTORYLOCATIONID, QUANTITY) VALUES (1, 5, 4)")
        Dim item As New BFInventoryListItem()
        item.InventoryID = 1
        item.IsTracked = False

        Dim manager As New InventoryManager()
        manager.ConsignBFInventory(item, 5, 3)
        manager.ConsignBFInventory(item, 6, 2)

        Assert.Equal(5, CInt(helper.ExecuteScalar("SELECT QUANTITYINSTOCK FROM INVENTORY WHERE INVENTORYID = 1")))
        Assert.Equal(7, CInt(helper.ExecuteScalar("SELECT QUANTITY FROM INVENTORYCONSIGNED WHERE INVENTORYID = 1 AND INVENTORYLOCATIONID = 5")))
        Assert.Equal(2, CInt(helper.ExecuteScalar("SELECT QUANTITY FROM INVENTORYCONSIGNED WHERE INVENTORYID = 1 AND INVENTORYLOCATIONID = 6")))
        Assert.Equal(2, CInt(helper.ExecuteScalar("SELECT COUNT(*) FROM INVENTORYCONSIGNEDTRANS WHERE INVENTORYID = 1")))
    End Sub

    <Fact>
    Public Sub OrderFormLinesKeepTheCentsOfTheEstimatedUnitCost()
        mServer.UseAsLocalDatabase()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO ORDERITEM (ORDERREQUESTID, ORDERITEMID, PRODUCTID, QUANTITY, ESTIMATEDCOSTEACH) VALUES (41, 1, 7, 3, 2.75)")

        Dim info = New InventoryManager().GetOrderFormInfo(41)

        Assert.Equal(2.75D, info.OrderItemReportListItems(0).EstimatedCostEach)
    End Sub

    <Fact>
    Public Sub AManufacturerKeepsATenDigitTelephoneNumber()
        Dim manufacturer As New Manufacturer()
        manufacturer.Telephone = 5155551234D

        Assert.Equal(5155551234D, manufacturer.Telephone)
    End Sub

End Class
