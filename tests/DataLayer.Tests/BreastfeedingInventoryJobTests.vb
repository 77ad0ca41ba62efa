Imports WIC.Inventory
Imports WIC.ServiceAgents

''' <summary>A breast pump product (Medela Pump In Style Double, tracked) with its inventory, and the clinic's (location 2) shipped inventory location.</summary>
Public MustInherit Class BreastfeedingInventoryJobTestBase
    Inherits ClinicJobTestBase

    Protected Const ClinicLocationId As Integer = 2
    Protected Const ClinicInventoryLocationId As Integer = 2

    Protected Sub New(server As StandInServer)
        MyBase.New(server)
        Exec("INSERT INTO MANUFACTURER (MANUFACTURERID, NAME) VALUES (1, 'Medela')")
        Exec("INSERT INTO MANUFACTURERBRAND (MANUFACTURERBRANDID, MANUFACTURERID, DESCRIPTION) VALUES (1, 1, 'Pump In Style')")
        Exec("INSERT INTO MANUFACTURERBRANDTYPE (MANUFACTURERBRANDTYPEID, MANUFACTURERBRANDID, DESCRIPTION) VALUES (1, 1, 'Double')")
        Exec("INSERT INTO PRODUCT (PRODUCTID, MANUFACTURERID, MANUFACTURERBRANDID, MANUFACTURERBRANDTYPEID, CLASS, SUBCLASS, SUBCLASSUSE, SUBCLASSTYPE, STATUS) VALUES (10, 1, 1, 1, 'B', 'P', 'M', 'E', 'A')")
    End Sub

    ''' <summary>frmInventory / frmInventoryItem: a tracked inventory of product 10 with one item per serial number (SaveInventory).</summary>
    Protected Shared Function AddPumps(ParamArray serialNumbers() As String) As Integer
        Dim inventory As New WIC.Inventory.Inventory
        inventory.ProductId = 10 : inventory.ManageInventoryQty = True : inventory.IsTracked = True
        For Each serial In serialNumbers
            Dim item As New InventoryItem
            item.SerialNumber = serial : item.StatusDate = Today
            inventory.InventoryItems.Add(item)
        Next
        Dim manager As New InventoryManager
        manager.SaveInventory(inventory)
        Return inventory.InventoryId
    End Function

    ''' <summary>frmManageInventory's consign: the listed row (GetBFInventoryList by serial) consigned to the clinic.</summary>
    Protected Shared Sub ConsignToClinic(serial As String)
        Dim manager As New InventoryManager
        Dim row = manager.GetBFInventoryList(10, serial).Cast(Of BFInventoryListItem)().Single()
        Assert.True(row.IsTracked)
        manager.ConsignBFInventory(row, ClinicInventoryLocationId, 1)
    End Sub

    Protected Function ConsignedCount(inventoryId As Integer) As Integer
        Dim data = mServer.NewHelper().ExecuteDataSet(String.Format("SELECT QUANTITY FROM INVENTORYCONSIGNED WHERE INVENTORYID = {0} AND INVENTORYLOCATIONID = {1}", inventoryId, ClinicInventoryLocationId))
        Return CInt(data.Tables(0).Rows(0)(0))
    End Function
End Class

''' <summary>
''' F9 Breastfeeding support (028 frmIssuance in participant mode: SaveIssuances; frmIssuanceHistory; frmContact:
''' SaveBFCounselorContact; frmContactHistory: GetBFCounselorContactHistory), offline through the agents.
''' </summary>
Public Class BreastfeedingSupportJobTests
    Inherits BreastfeedingInventoryJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub APumpIssuedToAMemberUsesUpTheClinicsConsignedPumpAndHerCounselorContactsComeBackWithTheirTopics()
        ' Maria (Z0000001) is a member at 010/011 (location 2); one of two pumps is consigned to the clinic.
        AddHousehold("H0000001")
        AddMember("Z0000001", "H0000001", "MARIA", Today.AddYears(-25), "B")
        Dim inventoryId = AddPumps("SN900", "SN901")
        ConsignToClinic("SN900")
        Dim inventory = Instance.InventoryServicesAgent()

        ' frmItem finds a pump by serial number; frmIssuance issues it to her.
        Dim issue = Function(serial As String)
                        Dim item = inventory.GetInventoryItem(inventory.GetInventoryForProduct(10).InventoryId, serial)
                        Dim pump As New InventoryIssuedListItem
                        pump.ProductId = 10 : pump.InventoryId = inventoryId : pump.InventoryItemId = item.InventoryItemId : pump.SerialNumber = serial
                        pump.Quantity = 1 : pump.IsTracked = True : pump.IssuedDate = Today
                        Dim issued As New InventoryIssuedListItems
                        issued.Add(pump)
                        Return inventory.SaveIssuances(issued, "0", IssuanceTypeEnum.Participant, "Z0000001", 0, 0, "MARIA LEE", CStr(ClinicLocationId)).Count
                    End Function

        Assert.Equal(0, issue("SN900"))
        ' The clinic's one consigned pump is now issued to one of its members: a second issue is rejected.
        Assert.Equal(1, issue("SN901"))
        Dim history = inventory.GetIssuanceHistory(Today.AddDays(-90), Today, "P,K,S", IssuanceTypeEnum.WomanBreastPumpIssuance, "Z0000001").Cast(Of InventoryIssuedListItem)().ToList()
        Assert.Equal({"SN900"}, history.Select(Function(h) h.SerialNumber))
        Assert.Equal("I", history(0).Status)
        Assert.Empty(inventory.GetIssuanceHistory(Today.AddDays(-90), Today, "P,K,S", IssuanceTypeEnum.WomanBreastPumpIssuance, "Z0000002").Cast(Of InventoryIssuedListItem)())

        ' frmContact: a peer counselor's contact with two topics (reference topics 1 and 2); frmContactHistory reads it back.
        Dim bf = Instance.BreastfeedingServicesAgent()
        Dim counselor As New WIC.Breastfeeding.BFCounselor
        counselor.LastName = "SMITH" : counselor.FirstName = "JOAN" : counselor.MI = "" : counselor.UserId = "clinic1"
        counselor = bf.SaveBFCounselor(counselor)
        Dim contact As New WIC.Breastfeeding.BFCounselorContactListItem
        contact.StateWicId = "Z0000001" : contact.BFCounselorId = counselor.BFCounselorId : contact.ContactDate = Today : contact.Referred = True : contact.ContactType = "P"
        For Each topicId In {1, 2}
            Dim topic As New WIC.Breastfeeding.BFCounselorContactTopic
            topic.BFContactTopicId = topicId
            contact.BFCounselorContactTopics.Add(topic)
        Next
        Dim saved = bf.SaveBFCounselorContact(contact)

        Dim contacts = bf.GetBFCounselorContactHistory("Z0000001").Cast(Of WIC.Breastfeeding.BFCounselorContactListItem)().ToList()
        Assert.Equal({saved.BFCounselorContactID}, contacts.Select(Function(c) c.BFCounselorContactID))
        Assert.Equal("SMITH, JOAN", contacts(0).BFCounselorName)
        Assert.True(contacts(0).Referred)
        Assert.Equal({1, 2}, contacts(0).BFCounselorContactTopics.Cast(Of WIC.Breastfeeding.BFCounselorContactTopic)().Select(Function(t) t.BFContactTopicId).OrderBy(Function(i) i))
        Assert.Empty(bf.GetBFCounselorContactHistory("Z0000002").Cast(Of WIC.Breastfeeding.BFCounselorContactListItem)())
    End Sub

End Class

''' <summary>
''' P10 Breastfeeding equipment inventory (025 frmManageInventory, frmOrder/frmOrderItem and frmManageOrders,
''' frmManageConsignedBreastpumps). These windows call the inventory web service directly (no offline path), so the test
''' calls the InventoryManager (051) that service runs, against the local database.
''' </summary>
Public Class BreastfeedingEquipmentInventoryJobTests
    Inherits BreastfeedingInventoryJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub PumpsAreOrderedConsignedToTheClinicListedThereAndRetiredOutOfItsCount()
        Dim manager As New InventoryManager
        Exec("INSERT INTO EXTERNALVENDOR (EXTERNALVENDORID, NAME) VALUES (3, 'Pump Supply Co')")

        ' frmOrder saves the order, frmOrderItem its line; frmManageOrders lists the supplier's orders.
        Dim order As New OrderRequest
        order.ExternalVendorId = 3 : order.OrderDate = Today : order.DueDate = Today.AddDays(14) : order.StatusCode = "01" : order.OrderedBy = "clinic1"
        order.OrderItems = New OrderItems
        order = manager.SaveOrderRequest(order)
        Dim line As New OrderItem
        line.OrderRequestId = order.OrderRequestId : line.ProductId = 10 : line.Packaging = "EA" : line.Quantity = 2 : line.StatusCode = "1" : line.StatusDate = Today
        manager.SaveOrderItem(line)
        Dim orders = manager.GetOrderRequests(Today.AddDays(-1), Today.AddDays(1), 3).Cast(Of OrderRequestListItem)().ToList()
        Assert.Equal({order.OrderRequestId}, orders.Select(Function(o) o.OrderRequestId))
        Assert.Equal("Pump Supply Co", orders(0).ExternalVendorName)
        Assert.Equal(1, manager.GetOrder(order.OrderRequestId).OrderItems.Count)

        ' The pumps come in (frmManageInventory) and both are consigned to the clinic.
        Dim inventoryId = AddPumps("SN900", "SN901")
        ' Manage Inventory's Add offers the product (GetProducts) with its name and the stock record it adds to.
        Dim product = manager.GetProducts().Cast(Of ProductListItem)().Single(Function(p) p.ProductId = 10)
        Assert.Equal("Medela Pump In Style Double", product.ProductName)
        Assert.Equal(inventoryId, product.InventoryID)
        Assert.Equal({"SN900", "SN901"}, manager.GetBFInventoryList(10, "").Cast(Of BFInventoryListItem)().Select(Function(r) r.SerialNumber).OrderBy(Function(s) s))
        ConsignToClinic("SN900")
        ConsignToClinic("SN901")
        Assert.Equal(2, ConsignedCount(inventoryId))

        ' frmManageConsignedBreastpumps: the clinic picked from its list, its pumps, one retired.
        Assert.Contains(ClinicLocationId, manager.GetInventoryLocationClinicItems().Cast(Of InventoryLocationClinicItem)().Select(Function(l) l.LocationId))
        Dim atClinic = manager.GetConsignedBreastpumpItems(ClinicLocationId).Cast(Of ConsignedBreastpumpItem)().Where(Function(p) p.InventoryId = inventoryId).OrderBy(Function(p) p.SerialNumber).ToList()
        Assert.Equal({"SN900", "SN901"}, atClinic.Select(Function(p) p.SerialNumber))
        Assert.All(atClinic, Sub(p) Assert.Equal("C", p.Status))
        Dim retire As New InventoryItem
        retire.InventoryItemId = atClinic(1).InventoryItemId : retire.InventoryId = atClinic(1).InventoryId
        retire.InventoryLocationId = atClinic(1).InventoryLocationId : retire.SerialNumber = atClinic(1).SerialNumber
        retire.ConsignedDate = atClinic(1).ConsignedDate : retire.Status = "X" : retire.StatusDate = Today
        manager.RetireInventoryItem(retire)

        Assert.Equal(1, ConsignedCount(inventoryId))
        Dim retired = manager.GetConsignedBreastpumpItems("SN901", "X", 10, ClinicLocationId).Cast(Of ConsignedBreastpumpItem)().Single()
        Assert.Equal("Retired", retired.Disposition)

        ' The Breast Pump Inventory report (062 frmBreastpumpIssuanceReportDialog): the two pumps consigned to the Central
        ' Clinic (010/011) in the date range, none at the North Clinic; by product, the two ordered, one still consigned.
        Dim rows = manager.GetBPInventoryReportListItems({"010,011"}, "", "", Today.AddDays(-1), Today).Cast(Of BPInventoryReportListItem)().Where(Function(r) r.ProductID = 10).ToList()
        Assert.Equal({1, 1}, rows.Select(Function(r) r.UnitsConsigned))
        Assert.Equal("Central Clinic", rows(0).ServiceSiteName)
        Assert.Empty(manager.GetBPInventoryReportListItems({"010,012"}, "", "", Today.AddDays(-1), Today).Cast(Of BPInventoryReportListItem)())
        Dim stock = manager.GetInventoryInfo("P", "", "").InventoryReportListItems.Cast(Of InventoryReportListItem)().Single(Function(r) r.ProductId = 10)
        Assert.Equal({2, 0, 2, 1, 0}, {stock.UnitsOrdered, stock.UnitsReceived, stock.PendingReceipt, stock.UnitsConsigned, stock.UnitsOnHand})

        ' frmManageOrders marks the order fully received on the day the pumps came in, three days ago.
        manager.MarkFullItemReceived(order.OrderRequestId, Today.AddDays(-3), False)
        Assert.Equal(Today.AddDays(-3), CDate(mServer.NewHelper().ExecuteScalar("SELECT RECEIVEDDATE FROM ORDERITEMRECEIVED WHERE ORDERREQUESTID = " & order.OrderRequestId)))
    End Sub

End Class

''' <summary>
''' P10 Record Replacement Item (025 frmRecordReplacementItem): the window offers the tracked breast pumps (class BF, sub
''' class P) of GetProducts; the shipped pump, received as a replacement, joins the Central Clinic's consigned pumps.
''' </summary>
Public Class ReplacementItemJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheShippedPumpIsOfferedAndItsReplacementIsConsignedToTheClinic()
        Dim manager As New InventoryManager
        Dim pump = manager.GetProducts().Cast(Of ProductListItem)().Single(Function(p) p.ProductClass = "BF" AndAlso p.SubClass = "P" AndAlso p.IsTracked)

        manager.SaveInventoryReplacement(Today, pump.ProductId, 1, "AM1003", pump.InventoryID, 2, "Replaces a cracked pump")

        Assert.Contains("AM1003", manager.GetConsignedBreastpumpItems(2).Cast(Of ConsignedBreastpumpItem)().Select(Function(p) p.SerialNumber))
    End Sub

End Class
