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
        ' The cross-reference ties issuance 9051 to set 51; the save below passes only the
        ' issuance number, yet the listing is expected to show set 51.
        Exec("INSERT INTO EBTISSUANCECROSSREF (EBTISSUANCENBR, FOODINSTRUMENTSETID) VALUES (9051, 51)")
        Dim agent = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent()

        ' The quantity is 2D, and the listing below must show it as "2".
        agent.SaveServiceSiteRedemption(9051, 103, 203, "010", "011", 2D, 0D, "clinic1", "20000051", 6S, "Service Site Redemption")

        ' The range runs from Today to Today, so the redemption saved a moment ago must carry
        ' today's date to be listed.
        Dim listed = agent.GetServiceSiteRedemptions("", 0, "", "010", "011", Today, Today).Cast(Of WIC.FoodInstruments.ServiceSiteRedemptionItem)().ToList()
        ' Formatting the quantity with "0" renders the decimal 2D as "2" whatever scale it comes
        ' back with.
        Assert.Equal({"20000051 Ida set 51: 2 Infant formula, powder"}, listed.Select(Function(r) r.StateWicId & " " & r.RecipientFirstName & " set " & r.FoodInstrumentSetId & ": " & r.Quantity.ToString("0") & " " & r.FoodItemDescription))
        ' Agency 010 with site 012 must list nothing, so the redemption is found by its site and
        ' not by its agency alone.
        Assert.Empty(agent.GetServiceSiteRedemptions("", 0, "", "010", "012", Today, Today))
    End Sub

    ''' <summary>A site whose id another agency's site also has: its redemption is listed once, under its own name.</summary>
    <Fact>
    Public Sub AnItemHandedOutAtASiteWhoseIdAnotherAgencyAlsoHasIsListedOnce()
        ' Two rows share site id 019 under agencies 010 and 020. The single 'West Clinic' row
        ' expected below therefore needs the name matched on agency as well as site id.
        Exec("INSERT INTO SERVICESITE (AGENCYID, SERVICESITEID, SERVICESITENAME) VALUES ('010', '019', 'West Clinic'), ('020', '019', 'East Clinic')")
        Dim agent = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent()
        agent.SaveServiceSiteRedemption(9052, 103, 203, "010", "019", 1D, 0D, "clinic1", "20000052", 6S, "Service Site Redemption")

        Dim listed = agent.GetServiceSiteRedemptions("", 0, "", "010", "019", Today, Today).Cast(Of WIC.FoodInstruments.ServiceSiteRedemptionItem)()
        ' A one-element expected array fails both on a duplicate row and on the East Clinic name.
        Assert.Equal({"West Clinic"}, listed.Select(Function(r) r.ServiceSiteName))
    End Sub
End Class

''' <summary>
''' P11 Direct shipment (009 frmDirectShipmentItemRedemption's search: FoodInstrumentServiceAgent.SearchDirectShippedItems):
''' the items of food instruments issued for direct shipment, found by participant, with their description.
''' </summary>
Public Class DirectShipmentJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AParticipantsDirectShippedFormulaIsFoundAndAnItemHandedOverIsNot()
        AddHousehold("10000061")
        AddMember("20000061", "10000061", "Ivy", Today.AddMonths(-2), "I")
        ' Placeholder {0} is Today, used for the issued and first-use dates, and {1} is Today plus
        ' 30 days, used for the last-use date.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, FIRSTUSEDATE, LASTUSEDATE) VALUES (61, '20000061', '010', '011', 'I', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(30))
        ' Set 61 gets two instruments, 611 of delivery type 'S' and 612 of type 'C'. Only one of
        ' them is expected back from the search.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE) VALUES (611, 61, '60000611', 'S'), (612, 61, '60000612', 'C')")
        ' Instrument 611 carries 8 of item 203/103 and 612 carries 2 of item 201/101. The expected
        ' quantity 8 therefore singles out 611's item.
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID) VALUES (611, 203, 8, 103), (612, 201, 2, 101)")

        Dim found = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().SearchDirectShippedItems("20000061", "", "", Nothing, Nothing, Nothing, Nothing, 0, False, True).Cast(Of WIC.FoodInstruments.DirectShippedItem)().ToList()

        ' The benefit number is the serial 60000611, so the lone expected row is instrument 611's
        ' item, and 612's serial must not appear.
        Assert.Equal({"60000611 Ivy 8 Infant formula, 12 oz can"}, found.Select(Function(f) f.BenefitNumber & " " & f.FirstName & " " & f.Quantity & " " & f.Description))
    End Sub
End Class

''' <summary>
''' P11 Direct shipment redemption at the state office (009 frmDirectShipmentItemRedemption's OK, online:
''' FoodInstrumentServiceAgent.SaveFoodInstruments through the web services, whose answer the agent reads back).
''' </summary>
Public Class DirectShipmentRedemptionOnlineJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' xUnit builds a new test class instance for each test, so this online sign-in as clinic1
        ' runs before every test.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub ThePaidAmountAndDateEnteredForADirectShippedItemAreSavedAndReadBack()
        ' The instrument is written straight into the central database so that
        ' GetFoodInstrumentByID has a row to fetch through the services.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE) VALUES (70099, 70011, '60000099', 'S')")
        Dim agent = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent()
        Dim fi As WIC.FoodInstruments.FoodInstrument = agent.GetFoodInstrumentByID("70099")
        ' The amount is set as the string "7.50"; the database check below expects it stored as
        ' 7.5.
        fi.PaidAmount = "7.50"
        ' VB date literals put the month first, which is why the check below expects month 12 and
        ' day 10.
        fi.PaidDate = #12/10/2026#
        Dim fis As New WIC.FoodInstruments.FoodInstruments
        fis.Add(fi)

        Dim saved = agent.SaveFoodInstruments(fis)

        ' The serial of the first returned instrument shows that the agent read the services'
        ' answer back into a FoodInstrument.
        Assert.Equal("60000099", CType(saved(0), WIC.FoodInstruments.FoodInstrument).SerialNo)
        ' substr keeps the first ten characters, yyyy-MM-dd, of PAIDDATE and drops any time part;
        ' || joins the amount and the date with a space.
        Assert.Equal("7.5 2026-12-10", CStr(mServices.NewCentralHelper().ExecuteScalar("SELECT PAIDAMT || ' ' || substr(PAIDDATE, 1, 10) FROM FOODINSTRUMENT WHERE FOODINSTRUMENTID = 70099")))
    End Sub
End Class

''' <summary>
''' F5/F6 The benefit history of the online North Clinic (062 ctlFIHistory.BindItems): each set's batch issue detail,
''' through the web services (FoodInstrumentServiceAgent.GetBatchIssueDetailByFISet).
''' </summary>
Public Class BenefitHistoryOnlineJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub ASetInNoBatchHasAnEmptyDetailAndABatchedSetItsBatch()
        ' Only set 70098 gets a batch row, with batch 7; set 70011 is given none.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO BatchIssueDetail (BatchIssueID, FoodInstrumentSetID) VALUES (7, 70098)")
        Dim agent = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent()

        ' A set with no batch row is expected to yield a detail whose BatchIssueID is 0, rather
        ' than nothing.
        Assert.Equal(0, agent.GetBatchIssueDetailByFISet(70011).BatchIssueID)
        Assert.Equal(7, agent.GetBatchIssueDetailByFISet(70098).BatchIssueID)
    End Sub
End Class
