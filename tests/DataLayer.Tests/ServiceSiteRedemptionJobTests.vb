''' <summary>
''' P11 Service-site redemptions (009 EBTIssuance.SaveRedeemedItems logs what the site hands out against an EBT
''' issuance; frmEBTViewServiceSiteRedemptions lists a site's by date: FoodInstrumentServiceAgent
''' Save/GetServiceSiteRedemptions).
''' </summary>
Public Class ServiceSiteRedemptionJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AnItemHandedOutAtTheSiteIsListedForThatSiteWithItsRecipientAndSet()
        AddHousehold("10000051")
        AddMember("20000051", "10000051", "Ida", Today.AddMonths(-3), "I")
        Exec("INSERT INTO EBTISSUANCECROSSREF (EBTISSUANCENBR, FOODINSTRUMENTSETID) VALUES (9051, 51)")
        Dim agent = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent()

        agent.SaveServiceSiteRedemption(9051, 103, 203, "010", "011", 2D, 0D, "clinic1", "20000051", 6S, "Service Site Redemption")

        Dim listed = agent.GetServiceSiteRedemptions("", 0, "", "010", "011", Today, Today).Cast(Of WIC.FoodInstruments.ServiceSiteRedemptionItem)().ToList()
        Assert.Equal({"20000051 Ida set 51: 2 Infant formula, powder"}, listed.Select(Function(r) r.StateWicId & " " & r.RecipientFirstName & " set " & r.FoodInstrumentSetId & ": " & r.Quantity.ToString("0") & " " & r.FoodItemDescription))
        Assert.Empty(agent.GetServiceSiteRedemptions("", 0, "", "010", "012", Today, Today))
    End Sub
End Class
