' Consigns untracked stock twice through InventoryManager and checks the tables directly. The item
' starts with 10 in stock and 4 already at location 5. Consigning 3 to location 5 and 2 to
' location 6 should leave 10 − 3 − 2 = 5 in stock, 4 + 3 = 7 at location 5, a new row of 2 at
' location 6, and one transaction row per call.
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

End Class
