Imports WIC.ServiceAgents
Imports WIC.Utilities

''' <summary>
''' The jobs of VendorList (040) down to the database, through the agents the windows call (offline here, as the
''' managers serve them) and the data layer's own procedures.
''' </summary>
Public Class VendorListJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    ''' <summary>V1: the search finds a vendor by its physical ZIP code and by an owner's name, and no other.</summary>
    <Fact>
    Public Sub SearchFindsAVendorByZipAndByOwner()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('000201', 'Corner Grocery', '2001', '3')")
        helper.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('000202', 'Main Street Market', '2002', '3')")
        Dim changes As New dsAddressesAndContacts
        changes.Addresses.AddAddressesRow(-1, "VENDOR", "000201", "Phys", "", "Y", "-1", "12 Elm St", "", "Springfield", "TS", "12345", "", "", "")
        changes.Contacts.AddContactsRow(-1, "VENDOR", "000202", "Owner", "", 100, "", "", Date.Today, #1/1/1900#, "Y", "-1", "", "Ann", "", "Baker", "", "5550001111", "", "", "", "111223333", #1/1/1900#, "", "", "1", "0")
        Call New SystemManager().SaveAddressesAndContacts(changes)

        Dim byZip = New VendorServicesAgent().SearchForVendorListItems("", "", "", "", "3", "12345", "", "", "", "", "", "", "", "", "", "")
        Dim byOwner = New VendorServicesAgent().SearchForVendorListItems("", "", "Baker", "", "", "", "", "", "", "", "", "", "", "", "", "")

        Assert.Equal("000201", Assert.Single(byZip).VendorId)
        Assert.Equal("Springfield", byZip(0).PhysicalCityName)
        Assert.Equal("Main Street Market", Assert.Single(byOwner).TradeName)
    End Sub

    ''' <summary>
    ''' V4: alerts added through 013's Alert (as its editor saves them) are all listed for the vendor; only the one
    ''' active today or earlier is shown when the folder opens, and a removed one is gone.
    ''' </summary>
    <Fact>
    Public Sub AVendorsAlertIsShownFromItsActiveDate()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('000211', 'Alert Grocery', '3')")
        Dim before = Threading.Thread.CurrentPrincipal
        Threading.Thread.CurrentPrincipal = New Security.Principal.GenericPrincipal(New Security.Principal.GenericIdentity("clinic1"), Nothing)
        Dim due As New VendorAlerts.Alert.Data("000211") With {.ActiveDate = Date.Today.AddDays(-1).ToString("MM/dd/yyyy"), .AlertType = 1, .IsHidden = "N", .Description = "Check the scale"}
        Dim later As New VendorAlerts.Alert.Data("000211") With {.ActiveDate = Date.Today.AddDays(5).ToString("MM/dd/yyyy"), .AlertType = 1, .IsHidden = "N", .Description = "Renewal visit"}
        Dim shown As System.Data.DataTable
        Try
            due.AlertID = VendorAlerts.Alert.Add(due)
            later.AlertID = VendorAlerts.Alert.Add(later)
            shown = VendorAlerts.Alert.GetOverdueAlertData("000211", Nothing)
            VendorAlerts.Alert.Remove(later)
        Finally
            ' Other tests of this thread read the session's staff member from the principal.
            Threading.Thread.CurrentPrincipal = before
        End Try

        Assert.Equal("Check the scale", shown.Rows(0)("Description"))
        Assert.Equal(1, shown.Rows.Count)
        Assert.Equal(1, VendorAlerts.Alert.GetAlertData("000211").Rows.Count)
    End Sub

    ''' <summary>V11: a milk gallon to half gallon multiplier is saved, and the check before the next save asks about it once a
    ''' vendor's price list holds a price of the half gallon.</summary>
    <Fact>
    Public Sub AFoodPriceMultiplierIsSavedAndChecked()
        Dim sent As New WIC.FoodInstruments.dsDistFoodPriceMultiplier
        Dim row = sent.FoodPriceMultiplier.NewFoodPriceMultiplierRow()
        row.DistributionItemId = "201" : row.ChildDistributionItemId = "205" : row.Multiplier = "0.5" : row.UserId = "clinic1"
        sent.FoodPriceMultiplier.AddFoodPriceMultiplierRow(row)
        Instance.FoodInstrumentServiceAgent().SaveVendorFoodPriceMultiplier(sent)
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE) VALUES ('000221', '2026-01-01', 205, 2.10)")

        Dim check = Instance.FoodInstrumentServiceAgent().CheckVendorFoodPriceMultipliers("201", "205")

        Assert.Equal(0.5, CDbl(helper.ExecuteScalar("SELECT MULTIPLIER FROM FOODDISTRIBUTIONITEMPRICEMULTIPLIER WHERE DISTRIBUTIONITEMID = 201 AND CHILDDISTRIBUTIONITEMID = 205")))
        Assert.Equal("1", check.Tables(0).Rows(0)("SUCCESS"))
    End Sub

    ''' <summary>V6: Training Attended's search lists the vendor a training of that type was scheduled for that day, and
    ''' its attendance is saved.</summary>
    <Fact>
    Public Sub ATrainingScheduledIsFoundByItsTypeAndDate()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('000221', 'Training Grocery', '3')")
        helper.ExecuteNonQuery("INSERT INTO TRAININGSCHEDULED (TRAININGID, VENDORID, TRAININGTYPE, DATESCHEDULED) VALUES (9221, '000221', '1', '2031-03-03')")

        Dim found = New WIC.Vendor.VendorManager().GetTrainingScheduledListItems("1", #3/3/2031#)

        Assert.Equal("Training Grocery", Assert.Single(found).VendorName)
        found(0).IsAttended = True
        Call New WIC.Vendor.VendorManager().SaveTrainingAttended(found, "", Nothing, "", "1", "clinic1")
        Assert.Equal(1, CInt(helper.ExecuteScalar("SELECT COUNT(*) FROM TRAININGATTENDED WHERE VENDORID = '000221' AND ATTENDED = 'Y'")))
    End Sub

    ''' <summary>V11: a closing trigger (an event closed with its follow-up) is saved as the window sends it.</summary>
    <Fact>
    Public Sub AClosingTriggerIsSaved()
        Dim activities As New System.Data.DataTable()
        activities.Columns.Add("OpeningTypeID", GetType(Integer)) : activities.Columns.Add("Type", GetType(Integer)) : activities.Columns.Add("ClosingTypeID", GetType(Integer))
        activities.Rows.Add(3, 1, 24)
        Dim sent As New System.Data.DataSet()
        sent.Tables.Add(activities)

        Call New WIC.Vendor.VendorManager().SaveClosingFollowupActivity(sent)

        Assert.Equal(24, CInt(mServer.NewHelper().ExecuteScalar("SELECT ClosingTypeID FROM ClosingFollowupActivity WHERE OpeningTypeID = 3")))
    End Sub

    ''' <summary>V12: Manage Corporate Parent Zones lists a vendor of the corporate parent among the vendors available to a zone.</summary>
    <Fact>
    Public Sub ACorporateParentsVendorIsAvailableToItsZones()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, CORPORATEPARENTID) VALUES ('000251', 'Spruce Market', '3', 91)")

        Dim available = New VendorServicesAgent().GetAllVendorsWithZones(91, 0)

        Assert.NotNull(available.VendorZone.FindByVendorId("000251"))
    End Sub

    ''' <summary>A corporate parent's redemption history of a fiscal year holds that year's months (October to September) alone.</summary>
    <Fact>
    Public Sub ACorporateParentsRedemptionHistoryKeepsToTheFiscalYear()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO V_REDEMPTION_HISTORY (VendorId, CorporateParentId, MonthOfRedemption, NumFIRedeemed, AmountOfFIRedeemed) VALUES ('000261', 92, '202511', 3, 60), ('000261', 92, '202411', 5, 90)")

        Dim month = Assert.Single(New WIC.Vendor.VendorManager().GetRedemptionHistory("92", "2026").Cast(Of WIC.Vendor.RedemptionHistoryListItem)())

        Assert.Equal("202511", month.MonthOfRedemption)
    End Sub

    ''' <summary>VF3: a vendor's price list (as the online price survey keeps it) is read with its items' prices.</summary>
    <Fact>
    Public Sub AVendorsPriceListIsReadWithItsPrices()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO VENDORPRICELIST (VENDORID, PRICELISTDATE, USERID) VALUES ('000231', '2026-11-02', 'clinic1')")
        helper.ExecuteNonQuery("INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE, INCLUDEINAVG, CURRENTPRICE) VALUES ('000231', '2026-11-02', 201, 3.49, 'Y', 'Y')")

        Dim item = New WIC.Vendor.VendorManager().GetVendorPriceLists("000231")(0).VendorSurveyPriceListItems(0)

        Assert.Equal("Milk, 1 gallon", item.Description)
        Assert.Equal(3.49D, item.VendorPrice)
    End Sub

    ''' <summary>
    ''' VF1: a vendor's physical address saved with a legal municipality (061 ctlAddressManager's City list sets it alone)
    ''' takes the municipality's name as its City, shown by the Vendor List; a mailing address keeps its typed city.
    ''' </summary>
    <Fact>
    Public Sub APhysicalAddressTakesItsMunicipalitysNameAsItsCity()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('000241', 'River Grocery', '2041', '3')")
        Dim changes As New dsAddressesAndContacts
        changes.Addresses.AddAddressesRow(-1, "VENDOR", "000241", "Phys", "", "Y", "-1", "45 River Road", "", "Capital City", "TS", "990410000", "002", "", "0002")
        changes.Addresses.AddAddressesRow(-2, "VENDOR", "000241", "Mail", "", "Y", "-1", "PO Box 7", "", "Springfield", "TS", "990420000", "", "", "")
        Call New SystemManager().SaveAddressesAndContacts(changes)

        Dim found = New VendorServicesAgent().SearchForVendorListItems("", "", "", "", "3", "99041", "", "", "", "", "", "", "", "", "", "")

        Assert.Equal("Rivertown", Assert.Single(found).PhysicalCityName)
        Assert.Equal("Springfield", mServer.NewHelper().ExecuteScalar("SELECT City FROM Address WHERE AddressID = " & changes.Addresses(1).AddressID))
    End Sub

    ''' <summary>Manage Above-50% Vendors (064 Above50PercentVendor.FilterVendorData) searched by a nine-digit ZIP typed with its
    ''' hyphen: the vendor at that ZIP is found.</summary>
    <Fact>
    Public Sub AnAbove50PercentVendorIsFoundByItsZipTypedWithItsHyphen()
        Dim vendors As New System.Data.DataTable
        vendors.Columns.Add("VendorID") : vendors.Columns.Add("Above50PercentVendor") : vendors.Columns.Add("ZIP")
        vendors.Rows.Add("000221", "Y", "12345-6789")
        vendors.Rows.Add("000222", "Y", "12399-0001")
        Dim found = WIC.Windows.Vendor.Above50PercentVendor.FilterVendorData(vendors, New WIC.Windows.Vendor.Above50PercentVendor.DataCriteria(True) With {.Zip = "12345-6789"})
        Assert.Equal("000221", Assert.Single(found.Cast(Of System.Data.DataRowView)())("VendorID"))
    End Sub

End Class
