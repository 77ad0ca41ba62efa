Imports WIC.ServiceAgents

''' <summary>DirectDistribution's redemption and counter configuration (D1), CVB inventory (D2) and reports (D3) as 001's windows and 062's food center report call the direct-distribution service, on the web services stand-in.</summary>
Public Class DirectDistributionJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' Every test here reaches the service through ServiceInstance, so the session is switched
        ' online first.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub TheFoodDistributedSumsTheUnitsHandedOutAtTheClinicsAskedForInTheRange()
        Dim helper = mServices.NewCentralHelper()
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, LASTNAME, FIRSTNAME) VALUES ('D0000001', 'H0000001', '010', '011', 'Rivera', 'Ana')")
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, LASTNAME, FIRSTNAME) VALUES ('D0000002', 'H0000002', '010', '012', 'Moss', 'Lee')")
        ' Transactions 1 and 2 belong to member D0000001 and fall in the range. Transaction 3
        ' belongs to D0000002 at site 012. Transaction 4 belongs to D0000001 but falls in the
        ' month after the range.
        helper.ExecuteNonQuery("INSERT INTO DIRECTDISTRIBUTIONTRANS (DIRECTDISTRIBUTIONTRANSID, TRANSDT, STATEWICID) VALUES (1, '2026-11-03', 'D0000001'), (2, '2026-11-20', 'D0000001'), (3, '2026-11-04', 'D0000002'), (4, '2026-12-02', 'D0000001')")
        helper.ExecuteNonQuery("INSERT INTO DIRECTDISTRIBUTIONTRANSITEM (DIRECTDISTRIBUTIONTRANSID, LINEITEMSEQ, DISTRIBUTIONITEMID, INVENTORYQTY) VALUES (1, 1, 201, 2), (1, 2, 202, 1), (2, 1, 201, 3), (3, 1, 201, 5), (4, 1, 201, 7)")
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID) VALUES (71001, 'D0000001')")
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE) VALUES (71001, 71001, 'D5000001', 'D'), (71002, 71001, 'D5000002', 'C')")
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTITEMREDEEMED (REDEEMEDITEMID, FOODINSTRUMENTID, DISTRIBUTIONITEMID, REDEEMEDQUANTITY, UPCCD, PURCHASEDATE) VALUES (71001, 71001, 201, 1, '11110000201', '2026-11-10 14:30:00'), (71002, 71002, 201, 4, '11110000201', '2026-11-10 14:30:00')")

        Dim data As New DataSet()
        ' The clinic list holds agency,clinic pairs separated by vbCr. Of the two seeded sites,
        ' only 011 is among them.
        data.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.GetDIRFoodDistributed("11/01/2026", "11/30/2026", "010", "010,011" & vbCr & "010,013", False, True)))

        ' The expected 6 is 2 + 3 of item 201 from site 011's two transactions in the range, plus
        ' the 1 redeemed on the 'D' instrument. The 5 at site 012, the 7 outside the range and the
        ' 4 on the 'C' instrument are all left out.
        Dim milk As DataRow = data.Tables("DIRFoodDistributed").Select("ItemDescription = 'Milk, 1 gallon'").Single()
        Assert.Equal({"Central Clinic", "6"}, {milk("ServiceSiteName"), CDec(milk("RedeemedQty")).ToString("0")})
        ' Two rows: item 201 and item 202, which is the second line of transaction 1.
        Assert.Equal(2, data.Tables("DIRFoodDistributed").Rows.Count)
    End Sub

    <Fact>
    Public Sub TheCountersConfigurationSavedIsReadBack()
        Dim configuration As New WIC.DirectDistribution.dsSystemConfiguration()
        ' The row has LocationID 0 and ends with 'I'. The next test uses 'U' against an existing
        ' location.
        configuration.DirectDistributionConfiguration.AddDirectDistributionConfigurationRow(0, "POS1", "Counter", "PC01", "FoodBank", "2.0", "N", "COM1", "9600", "", Now, "", Now, "I")

        ServiceInstance.DirectDistributionServices.SaveSystemConfiguration(configuration.GetXml())

        Dim saved As New WIC.DirectDistribution.dsSystemConfiguration()
        saved.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.GetSystemConfiguration()))
        ' Single requires exactly one configuration row, which holds only because the next test
        ' deletes the rows it seeds.
        Dim row = saved.DirectDistributionConfiguration.Rows.Cast(Of WIC.DirectDistribution.dsSystemConfiguration.DirectDistributionConfigurationRow)().Single()
        Assert.Equal({"Counter", "PC01", "COM1"}, {row.AppName, row.ComputerName, row.ScaleCommPort})
    End Sub

    <Fact>
    Public Sub ACountersConfigurationSavedLeavesTheOtherLocationsConfigurations()
        Dim helper = mServices.NewCentralHelper()
        helper.ExecuteNonQuery("INSERT INTO DirectDistributionConfiguration (LocationID, AppName, ComputerName, ModifyFlag) VALUES (7, 'Counter A', 'PC07', ' '), (8, 'Counter B', 'PC08', ' ')")
        Dim configuration As New WIC.DirectDistribution.dsSystemConfiguration()
        ' With 'U' and LocationID 7, the save must change only that location's AppName and leave
        ' location 8 as seeded.
        configuration.DirectDistributionConfiguration.AddDirectDistributionConfigurationRow(7, "POS1", "Counter A2", "PC07", "FoodBank", "2.0", "N", "COM1", "9600", "", Now, "", Now, "U")
        Try
            ServiceInstance.DirectDistributionServices.SaveSystemConfiguration(configuration.GetXml())

            Assert.Equal({"Counter A2", "Counter B"}, {helper.ExecuteScalar("SELECT AppName FROM DirectDistributionConfiguration WHERE LocationID = 7"), helper.ExecuteScalar("SELECT AppName FROM DirectDistributionConfiguration WHERE LocationID = 8")})
        Finally
            ' Removes both seeded locations even when the assertion fails, so other tests reading
            ' the configuration see only their own rows.
            helper.ExecuteNonQuery("DELETE FROM DirectDistributionConfiguration WHERE LocationID IN (7, 8)")
        End Try
    End Sub

    <Fact>
    Public Sub TheFoodCentersDetailReportHasAnIdOfItsOwn()
        ' The two mappings differ only in the report type passed, so any difference in ID comes
        ' from that type.
        Dim byCenter As New WIC.DirectDistribution.FoodCenterFoodDistributionReportTTXMappings(WIC.Common.CrystalReportTypeEnum.FoodCenterDistribution, "11/2026", Nothing, "clinic1", New DataSet(), "Detail")
        Dim byState As New WIC.DirectDistribution.FoodCenterFoodDistributionReportTTXMappings(WIC.Common.CrystalReportTypeEnum.StateFoodDistribution, "11/2026", Nothing, "clinic1", New DataSet(), "Detail")
        Assert.NotEqual(byState.ID, byCenter.ID)
    End Sub

    <Fact>
    Public Sub ACheckoutRedeemsTheItemsOfTheFoodInstrumentAndLeavesTheRest()
        Dim upcs As New WIC.DirectDistribution.dsRedeemedFoodItems()
        upcs.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.LoadDirectDistributionActiveUpcs()))
        Dim items As New WIC.DirectDistribution.RedeemedFoodItems(upcs)
        ' Redeems 2 units of the UPC on food instrument 70002, the instrument whose balance is
        ' read below.
        items.InsertRedeemedItemsRow(1, 70002, 2, "11110000201")
        Dim xml As String = ""
        ' WriteXMLResponse fills xml with the dataset's XML, which the save call below takes.
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(CObj(items.DataSet), xml, "", "")

        ServiceInstance.DirectDistributionServices.SaveDirectDistributionRedeemedFoodItems(xml)

        Dim balance As New WIC.DirectDistribution.dsFoodInstrumentBalance()
        balance.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.LoadDirectDistributionFoodInstrumentItems(70002)))
        Dim milk = balance.FoodInstrumentItems.FindByFoodInstrumentIDDistributionItemID(70002, 201)
        ' After the checkout, item 201 shows the 2 units redeemed and 1 still available.
        Assert.Equal({2.0, 1.0}, {milk.RedeemedQty, milk.AvailableQty})
    End Sub

    <Fact>
    Public Sub CVBInventoryReceivedAndThenAdjustedLeavesWhatIsLeftOfTheBatch()
        Dim inventory As New WIC.DirectDistribution.Inventory(LoadActiveInventory(2))
        inventory.LocationID = 2
        ' Receives 10 units of UPC 4011 into location 2's inventory.
        inventory.ReceiveInventory("4011", Today, 10, 5)
        SaveInventory(inventory)
        ' The inventory is reloaded from the service, so the adjustment works on the batch as
        ' saved rather than on the in-memory copy.
        inventory = New WIC.DirectDistribution.Inventory(LoadActiveInventory(2))
        inventory.AdjustInventory("4011", inventory.AsLost, Today, 4)
        SaveInventory(inventory)

        Dim saved As New WIC.DirectDistribution.Inventory(LoadActiveInventory(2))
        ' 10 received minus 4 adjusted as lost leaves 6.
        Assert.Equal(6.0, saved.GetAvailableUPCQuantityByLocation("4011", 2))
        Assert.Equal("Bananas", saved.Dataset.CVBInventory.Rows.Cast(Of WIC.DirectDistribution.dsInventory.CVBInventoryRow)().First().UpcDescription)
    End Sub

    ''' <summary>
    ''' Reads the service's XML for a location's active CVB inventory into a typed dsInventory.
    ''' </summary>
    Private Shared Function LoadActiveInventory(ByVal locationId As Integer) As WIC.DirectDistribution.dsInventory
        Dim data As New WIC.DirectDistribution.dsInventory()
        data.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.LoadCVBActiveInventory(locationId)))
        Return data
    End Function

    ''' <summary>
    ''' Serializes the Inventory's dataset and posts it to SaveCVBInventory. Both inventory steps
    ''' above depend on this before reloading.
    ''' </summary>
    Private Shared Sub SaveInventory(ByVal inventory As WIC.DirectDistribution.Inventory)
        Dim xml As String = ""
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(CObj(inventory.Dataset), xml, "", "")
        ServiceInstance.DirectDistributionServices.SaveCVBInventory(xml)
    End Sub

End Class
