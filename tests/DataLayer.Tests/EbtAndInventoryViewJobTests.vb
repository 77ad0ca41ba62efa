Imports WIC.Inventory
Imports WIC.FoodInstruments

''' <summary>
''' P11 EBT disposition and Reject Info (050 FoodInstrumentsManager), P10 brand and brand type lists and the
''' Breastfeeding Item Inventory report (051 InventoryManager) read their views over the rows the windows write.
''' </summary>
Public Class EbtAndInventoryViewJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>P11 frmEBTFoodInstrumentSearch by card number: the household's benefits with its account and active card.</summary>
    <Fact>
    Public Sub EBTDispositionByCardListsTheHouseholdsBenefits()
        AddHousehold("10000065")
        AddMember("20000065", "10000065", "Ida", Today.AddYears(-2), "C")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE) VALUES (65, '20000065', '010', '012', 'C', '{0:yyyy-MM-dd}', '{0:yyyyMM}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(30))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, EXPIRATIONDATE) VALUES (651, 65, '30000651', '{0:yyyy-MM-dd}'), (652, 65, '30000652', '{0:yyyy-MM-dd}')", Today.AddDays(30))
        ' frmHHEBTAccount: the account, a card replaced (terminated) and the card now active.
        Exec("INSERT INTO EBACCOUNT (EBACCOUNTID, HOUSEHOLDID, BENEFITPERIODSTARTDAY) VALUES (7, '10000065', 1)")
        Exec("INSERT INTO EBTCARDACCT (EBTCARDPANNBR, EBACCOUNTID, STATUS) VALUES ('00006001234567890120', 7, 'T'), ('00006001234567890138', 7, 'A')")
        Dim found = New FoodInstrumentsManager().GetFoodInstrumentEBTDisposition(FIDispositionSearchByTypeEnum.PAN, "00006001234567890138", "", Nothing).Cast(Of FIDispositionListItem)()
        Assert.Equal({"30000651:010:4:Ida:7", "30000652:010:4:Ida:7"}, found.Select(Function(f) f.CheckNumber & ":" & f.AgencyId & ":" & f.CheckStatus & ":" & f.FirstName & ":" & f.LastPAN).OrderBy(Function(s) s))
    End Sub

    ''' <summary>P11 disposition > Detail > Reject Info (009 frmFoodInstrumentRejection): the rejections the bank's paid file saved, with the reason's text.</summary>
    <Fact>
    Public Sub RejectInfoGivesEachRejectionWithItsReason()
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID) VALUES (66, '20000066')")
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, PEERGROUP) VALUES (661, 66, '30000661', 1)")
        Exec("INSERT INTO FOODINSTRUMENTREJECTION (FOODINSTRUMENTID, REJECTIONDATE, REJECTIONCODE) VALUES (661, '2026-12-01', '1'), (661, '2026-12-08', '2')")
        ' The disposition the detail is opened from: the paid file gave the instrument its vendor's peer group.
        Assert.Equal(1D, New FoodInstrumentsManager().GetFoodInstrumentDisposition(FIDispositionSearchByTypeEnum.CheckNumber, "30000661", "", Nothing, 0).Cast(Of FIDispositionListItem)().Single().PeerGroup)
        Dim found = New FoodInstrumentsManager().GetFoodInstrumentRejectionInfo("30000661").Cast(Of FIRejectionItem)()
        Assert.Equal({"1:Missing signature", "2:Past last day to use"}, found.Select(Function(r) r.RejectionReasonCode & ":" & r.RejectionReasonDesc).OrderBy(Function(s) s))
    End Sub

    ''' <summary>P10 frmManufactureBrand / frmManufactureBrandType saves, then the lists of frmManufacturer and frmProduct.</summary>
    <Fact>
    Public Sub ABrandAndItsTypeSavedShowInTheBrandLists()
        Exec("INSERT INTO MANUFACTURER (MANUFACTURERID, NAME) VALUES (64, 'Medela')")
        Dim manager As New InventoryManager()
        Dim brand As New ManufacturerBrand
        brand.ManufacturerId = 64 : brand.Description = "Swing"
        brand = manager.SaveBrand(brand)
        Dim type As New ManufacturerBrandType
        type.ManufacturerBrandId = brand.ManufacturerBrandId : type.Description = "Single"
        manager.SaveBrandType(type)
        Assert.Contains("Medela Swing", manager.GetBrands().Cast(Of ManufacturerBrandListItem)().Select(Function(b) b.Name & " " & b.Description))
        Assert.Contains("Medela Swing Single", manager.GetBrandTypes().Cast(Of ManufacturerBrandTypeListItem)().Select(Function(t) t.Name & " " & t.BrandName & " " & t.TypeDescription))
    End Sub

    ''' <summary>P8/P10 Breastfeeding Item Inventory: a pump consigned to the Central Clinic is reported with its clinic and units.</summary>
    <Fact>
    Public Sub AConsignedPumpIsInTheBreastfeedingItemInventoryReport()
        Exec("INSERT INTO MANUFACTURER (MANUFACTURERID, NAME) VALUES (65, 'Medela')")
        Exec("INSERT INTO MANUFACTURERBRAND (MANUFACTURERBRANDID, MANUFACTURERID, DESCRIPTION) VALUES (65, 65, 'Pump In Style')")
        Exec("INSERT INTO MANUFACTURERBRANDTYPE (MANUFACTURERBRANDTYPEID, MANUFACTURERBRANDID, DESCRIPTION) VALUES (65, 65, 'Double')")
        Exec("INSERT INTO PRODUCT (PRODUCTID, MANUFACTURERID, MANUFACTURERBRANDID, MANUFACTURERBRANDTYPEID, CLASS, SUBCLASS, SUBCLASSUSE, SUBCLASSTYPE, STATUS) VALUES (65, 65, 65, 65, 'B', 'P', 'M', 'E', 'A')")
        ' frmInventory: two tracked pumps; frmManageInventory consigns one to the Central Clinic's inventory location (2).
        Dim manager As New InventoryManager()
        Dim inventory As New WIC.Inventory.Inventory
        inventory.ProductId = 65 : inventory.ManageInventoryQty = True : inventory.IsTracked = True
        For Each serial In {"SN650", "SN651"}
            Dim item As New InventoryItem
            item.SerialNumber = serial : item.StatusDate = Today
            inventory.InventoryItems.Add(item)
        Next
        manager.SaveInventory(inventory)
        manager.ConsignBFInventory(manager.GetBFInventoryList(65, "SN650").Cast(Of BFInventoryListItem)().Single(), 2, 1)
        Dim found = manager.GetBFInventoryConsignedReportListItems({"011"}, {"65"}, Today.AddDays(-1), Today.AddDays(1)).Cast(Of BFInventoryConsignedReportListItem)()
        Assert.Equal({"Medela Pump In Style Double 1 1 Central Clinic"}, found.Select(Function(i) String.Join(" ", i.ManufacturerName, i.Brand, i.BrandType, i.ConsignedUnits, i.UnitsOnHand, i.ServiceSiteName)))
    End Sub

End Class
