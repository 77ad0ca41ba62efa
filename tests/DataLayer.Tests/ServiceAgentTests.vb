Imports WIC.ServiceAgents

Public Class ServiceAgentTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        ' Runs before each test so that the agents called below work offline and open this server
        ' as the local database.
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineTheAgentAnswersFromTheLocalManagerAndDatabase()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO INVENTORY (INVENTORYID, PRODUCTID, MANAGEINVENTORYQTY, QUANTITYINSTOCK, ISTRACKED) VALUES (1, 7, 'Y', 10, 'N')")

        ' Product 7 matches the row inserted above, so the agent returns inventory id 1 with 10 in
        ' stock.
        Dim inventory = Instance.InventoryServicesAgent().GetInventoryForProduct(7)

        Assert.Equal(1, inventory.InventoryId)
        Assert.Equal(10, inventory.QuantityinStock)
    End Sub

    <Fact>
    Public Sub OfflineACertificationByItsStartDateComesFromTheLocalDatabase()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTWICSTATUS) VALUES (6901, '20006901', '2026-02-02', 'P')")

        Dim certification = Instance.ParticipantServicesAgent().GetCertificationByStartDate("20006901", #2/2/2026#)

        Assert.Equal(6901, certification.CertificationId)
    End Sub

End Class
