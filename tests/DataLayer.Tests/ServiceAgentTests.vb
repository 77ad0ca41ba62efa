Imports WIC.ServiceAgents

Public Class ServiceAgentTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineTheAgentAnswersFromTheLocalManagerAndDatabase()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO INVENTORY (INVENTORYID, PRODUCTID, MANAGEINVENTORYQTY, QUANTITYINSTOCK, ISTRACKED) VALUES (1, 7, 'Y', 10, 'N')")

        Dim inventory = Instance.InventoryServicesAgent().GetInventoryForProduct(7)

        Assert.Equal(1, inventory.InventoryId)
        Assert.Equal(10, inventory.QuantityinStock)
    End Sub

End Class
