Imports WIC.FoodInstruments
Imports WIC.ServiceAgents

''' <summary>
''' F6 Correct issued benefits (009 frmIdentifyChecks lists the household's benefits by GetFisByLastUseDate and keeps
''' those not voided, lost, stolen or paid; frmConfirmChecks voids them or marks them lost/stolen by VoidFoodInstrument)
''' for a set of two checks issued today.
''' </summary>
Public Class CorrectBenefitsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>The benefits frmIdentifyChecks offers: the household's, not voided, stolen, lost or paid, on paper.</summary>
    Private Shared Function Listed(householdId As String) As FoodInstrumentListItems
        ' The benefits are listed by household and date, then Search keeps only some rows. A row
        ' stays if its voided, stolen, lost and paid dates are all Date.MinValue and its delivery
        ' type is not E; all five filters are joined with And.
        Dim items = Instance.FoodInstrumentServiceAgent.GetFisByLastUseDate(householdId, "", Today, "010")
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoidedDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReportedStolenDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReportedLostDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DeliverySystemType", DRALENIA.BPDS.DataAccess.OperatorType.NotEquals, "E"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        Return items.Search(filters)
    End Function

    ''' <summary>As frmConfirmChecks.GetFISets makes them: one set, not mailed.</summary>
    Private Shared Function OneSet(setId As Integer) As FoodInstrumentSets
        ' Only the set id and Mailed are filled in; every other field keeps its default.
        Dim sets As New FoodInstrumentSets
        Dim foodSet As New FoodInstrumentSet
        foodSet.FoodInstrumentSetID = setId : foodSet.Mailed = "N"
        sets.Add(foodSet)
        Return sets
    End Function

    <Fact>
    Public Sub AVoidedCheckAndALostCheckAreNoLongerOfferedAndKeepTheirReasonAndDate()
        ' The first of this month, plus one month, minus one day gives the month's last day; for
        ' example, day 30 in a 30-day month. It becomes the last-use and expiration date of the
        ' seeded checks.
        Dim monthEnd As Date = New Date(Today.Year, Today.Month, 1).AddMonths(1).AddDays(-1)
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P")
        ' {0} is today and {1} is the month's end. The participation date uses the yyyyMM form,
        ' and the other dates use yyyy-MM-dd.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE, MAILED, CREATEUSERID, CREATEDTTM) VALUES (1, '20000001', '010', '011', 'P', '{0:yyyy-MM-dd}', '{0:yyyyMM}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', 'N', 'setup', '{0:yyyy-MM-dd}')", Today, monthEnd)
        ' This creates two paper checks whose instrument id and serial number are both the loop
        ' value, each with one item row.
        For serial = 1 To 2
            Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, DELIVERYSYSTEMTYPE, SERIALNO, EXPIRATIONDATE, CREATEUSERID, CREATEDTTM) VALUES ({0}, 1, 'C', '{0}', '{1:yyyy-MM-dd}', 'setup', '{2:yyyy-MM-dd}')", serial, monthEnd, Today)
            Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID, CREATEUSERID, CREATEDTTM) VALUES ({0}, 201, 2, 101, 'setup', '{1:yyyy-MM-dd}')", serial, Today)
        Next
        Dim agent = Instance.FoodInstrumentServiceAgent()

        Dim offered = Listed("10000001")
        ' Both checks are offered before any correction. Serials are sorted because the list order
        ' is not part of what is checked.
        Assert.Equal({"1", "2"}, offered.Cast(Of FoodInstrumentListItem)().Select(Function(f) f.SerialNumber).OrderBy(Function(s) s))
        Assert.Equal("Milk, 1 gallon", offered(0).FoodInstrumentItems(0).Description)

        ' Void (frmConfirmChecks in Insert mode) check 1 as damaged, without reprinting.
        agent.VoidFoodInstrument("1", Today, "2", False, OneSet(1), WIC.Common.ModeEnum.Insert, 0, WIC.Common.BenefitsRePrintReasonEnum.Void_Reprint_PleaseVoidAndReprint)
        ' Once check 1 is voided, only serial 2 is offered, and the void reason passed in is
        ' stored on the instrument.
        offered = Listed("10000001")
        Assert.Equal({"2"}, offered.Cast(Of FoodInstrumentListItem)().Select(Function(f) f.SerialNumber))
        Assert.Equal("2", CStr(mServer.NewHelper().ExecuteScalar("SELECT VOIDREASON FROM FOODINSTRUMENT WHERE FOODINSTRUMENTID = 1")))

        ' Mark (Delete mode) check 2 lost: reported lost today, not voided.
        agent.VoidFoodInstrument("2", Today, Nothing, False, OneSet(1), WIC.Common.ModeEnum.Delete, WIC.Common.ReprintReasonEnum.Lost, WIC.Common.BenefitsRePrintReasonEnum.Lost_Stolen_MarkedLostStolen)
        Assert.Empty(Listed("10000001"))
        ' Listed would hide the lost check, so it is fetched by member id instead of household and
        ' picked out by serial. Single fails unless exactly one row has serial 2.
        Dim lost = agent.GetFisByLastUseDate("", "20000001", Today, "010").Cast(Of FoodInstrumentListItem)().Single(Function(f) f.SerialNumber = "2")
        Assert.Equal(Today, lost.ReportedLostDate)
        ' Marking a check lost sets ReportedLostDate to the date passed in and leaves VoidedDate
        ' at Date.MinValue.
        Assert.Equal(Date.MinValue, lost.VoidedDate)
    End Sub

End Class

''' <summary>
''' F10 Change household ID (062 frmHHGuidedScript → frmChangeHouseholdID → frmHouseholdFind / frmHouseholdSelect, saved
''' by SaveHouseholdChange; at an EBT clinic the guided script's step is kept by SaveGSChangeHouseholdId) and work with
''' another member (062 frmSelectOtherMember, XferParticipant).
''' </summary>
Public Class ChangeHouseholdIdJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AMemberMovesToAnotherHouseholdTheChangeIsRecordedAndTheEbtStepKept()
        AddHousehold("10000001")
        AddHousehold("10000002")
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P")
        AddMember("20000002", "10000001", "Cody", Today.AddYears(-2), "C")
        ' Marks site 011 of agency 010 as an EBT site before the household change is saved.
        Exec("UPDATE SERVICESITE SET FOODDELIVERYSYSTEMEBT = 'Y' WHERE AGENCYID = '010' AND SERVICESITEID = '011'")
        Dim agent = Instance.ParticipantServicesAgent()

        Dim target = agent.GetExistingHouseholds("10000002", String.Empty)
        ' The reason is the ExternalID of the first entry in the address-change reason list; the
        ' assertion below expects it stored unchanged in CHANGEREASON.
        Dim reason = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.AddressChangeReason, True, False)(0).ExternalID
        ' target(0) is the household found by id 10000002.
        agent.SaveHouseholdChange("20000001", target(0), reason)

        Assert.Equal("10000002", agent.GetParticipant("20000001").Member.HouseholdId)
        ' The old household keeps only the member who did not move.
        Assert.Equal({"20000002"}, agent.GetHouseholdMembers("10000001").Cast(Of WIC.Participant.Member)().Select(Function(m) m.StateWicId))
        ' One scalar joins the old id, the new id and the reason in the form old>new:reason.
        Assert.Equal("10000001>10000002:" & reason, CStr(mServer.NewHelper().ExecuteScalar("SELECT OLDHOUSEHOLDID || '>' || NEWHOUSEHOLDID || ':' || CHANGEREASON FROM HOUSEHOLDCHANGE WHERE STATEWICID = '20000001'")))

        ' The guided script's first step, done.
        Dim lookup As New WIC.Participant.GsChangeHouseholdId
        ' Only the member id is set on the lookup. The step starts not done, and after SetStatus
        ' and the save, reading it again shows it stored.
        lookup.StateWicId = 20000001
        Dim change = agent.GetGSChangeHouseholdId(lookup)
        Assert.False(change.IsDetermineNewHouseholdDone)
        change.SetStatus(WIC.Participant.ChangeHouseholdIdTypeEnum.DetermineNewHousehold, True)
        agent.SaveGSChangeHouseholdId(change)
        Assert.True(agent.GetGSChangeHouseholdId(lookup).IsDetermineNewHouseholdDone)

        ' Brought to another clinic of the agency.
        agent.XferParticipant("20000001", "010", "012")
        Dim member = agent.GetParticipant("20000001").Member
        ' Agency and clinic are compared as one string: the member is now in clinic 012 of agency
        ' 010.
        Assert.Equal("010/012", member.AgencyId & "/" & member.ClinicId)
    End Sub

    ''' <summary>The window shows the household's telephone, and none when it has none (not its designer's sample number).</summary>
    <Fact>
    Public Sub TheWindowShowsNoTelephoneForAHouseholdWithoutOne()
        Using window As New WIC.Windows.Participant.frmChangeHouseholdID()
            window.Household = New WIC.Participant.Household With {.HouseholdId = "10000003", .Address = "40 OAK AVENUE"}
            ' Show raises Load, so the window's own code fills its labels from Household before
            ' the label is read. Find with True searches nested containers, and Single requires
            ' exactly one match.
            window.Show()
            Assert.Equal("", window.Controls.Find("lblTelephone1Val", True).Single().Text)
        End Using
    End Sub

    ''' <summary>Closed without a find or create, the window has created no new household (reading it failed on
    ''' 'Conversion from string "" to type 'Boolean' is not valid').</summary>
    <Fact>
    Public Sub ClosedWithoutAFindOrCreateTheWindowCreatedNoNewHousehold()
        Using window As New WIC.Windows.Participant.frmChangeHouseholdID()
            window.Household = New WIC.Participant.Household With {.HouseholdId = "10000003", .Address = "40 OAK AVENUE"}
            window.Show()
            ' The window is closed straight away, with no find or create, and that is the case
            ' whose CreatedNewHousehold is read.
            CType(window.Controls.Find("btnClose", True).Single(), System.Windows.Forms.Button).PerformClick()
            Assert.False(window.CreatedNewHousehold)
        End Using
    End Sub

    ''' <summary>Select Existing Household lists the two households at her address; the second (the only one with an
    ''' authorized representative) made the current row, her reason picked and OK move her there.</summary>
    <Fact>
    Public Sub OkMovesHerToTheHouseholdOfTheCurrentRow()
        AddHousehold("10000004")
        AddHousehold("10000005")
        AddMember("20000004", "10000004", "Ann", Today.AddYears(-30), "P")
        ' Both households share one address, so the address search below finds two of them; only
        ' the second gets an authorized representative.
        Exec("UPDATE HOUSEHOLD SET ADDRESS = '9 Birch Road' WHERE HOUSEHOLDID IN ('10000004', '10000005')")
        Exec("UPDATE HOUSEHOLD SET AUTHREPFIRSTNAME = 'Rita', AUTHREPLASTNAME = 'Lee' WHERE HOUSEHOLDID = '10000005'")
        Using window As New WIC.Windows.Participant.frmHouseholdSelect(), clock As New System.Windows.Forms.Timer()
            window.StateWicId = "20000004"
            ' The window is given the households found by address, not by id.
            window.Households = Instance.ParticipantServicesAgent().GetExistingHouseholds(String.Empty, "9 Birch Road")
            window.Show()
            ' DataGridCell takes the row, then the column, so (1, 0) makes the second row current.
            CType(window.Controls.Find("dgHouseholdChangeHis", True).Single(), System.Windows.Forms.DataGrid).CurrentCell = New System.Windows.Forms.DataGridCell(1, 0)
            CType(window.Controls.Find("cboReason", True).Single(), System.Windows.Forms.ComboBox).SelectedIndex = 0
            ' Every 200 ms, any form other than this window is closed, so whatever OK opens cannot
            ' wait for input; the timer is stopped once the click returns.
            clock.Interval = 200
            AddHandler clock.Tick, Sub()
                                       For Each open In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                           If open IsNot window Then open.Close()
                                       Next
                                   End Sub
            clock.Start()
            CType(window.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick()
            clock.Stop()
        End Using

        ' This is read after the window is disposed: the member's household is now the second one,
        ' the row that was made current.
        Assert.Equal("10000005", Instance.ParticipantServicesAgent().GetParticipant("20000004").Member.HouseholdId)
    End Sub

    ''' <summary>Find Existing Household by address, then Cancel on the list of households found: the find dialog stays
    ''' open for another search.</summary>
    <Fact>
    Public Sub CancellingTheHouseholdsFoundKeepsTheFindDialogOpen()
        AddHousehold("10000006")
        Exec("UPDATE HOUSEHOLD SET ADDRESS = '11 Cedar Court' WHERE HOUSEHOLDID = '10000006'")
        Dim listCancelled As Boolean = False
        Dim openAfterCancel As Boolean = False
        Using find As New WIC.Windows.Participant.frmHouseholdFind(), clock As New System.Windows.Forms.Timer()
            ' Shown fires once the dialog is visible. BeginInvoke queues the OK click so it runs
            ' inside the dialog's message loop after this handler returns, not inside Shown.
            AddHandler find.Shown, Sub()
                                       CType(find.Controls.Find("rdoAddress", True).Single(), System.Windows.Forms.RadioButton).Checked = True
                                       find.Controls.Find("txtAddress", True).Single().Text = "11 Cedar Court"
                                       find.BeginInvoke(New Action(AddressOf CType(find.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick))
                                   End Sub
            clock.Interval = 200
            ' OpenForms lists forms in the order they opened, so find comes before the list. In
            ' the tick that closes the list, find is passed while listCancelled is still False. A
            ' later tick records whether find is still visible and then closes it, which ends
            ' ShowDialog.
            AddHandler clock.Tick, Sub()
                                       For Each open In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                           If open IsNot find Then
                                               ' Closing a modal form gives it DialogResult.Cancel,
                                               ' so closing the list acts as Cancel on it.
                                               If TypeOf open Is WIC.Windows.Participant.frmHouseholdSelect Then listCancelled = True
                                               open.Close()
                                           ElseIf listCancelled Then
                                               openAfterCancel = find.Visible
                                               find.Close()
                                           End If
                                       Next
                                   End Sub
            clock.Start()
            find.ShowDialog()
            clock.Stop()
        End Using

        ' Both flags must be set: the list appeared and was cancelled, and find was still visible
        ' after that.
        Assert.True(listCancelled)
        Assert.True(openAfterCancel)
    End Sub

End Class

''' <summary>
''' F5/F6 direct-ship items: after a set is issued or replaced with an item confirmed for direct shipment, 009
''' CheckProcess.PrintDirectShipOrdersAndReceipts merges the order and receipt from GetDirectShipmentOrderNotifications
''' (uspDirectShipmentGetOrderNotifications) for the instrument's serial number.
''' </summary>
Public Class DirectShipmentOrderJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AShippedInstrumentGivesItsOrderWithTheShipToAddressAndARegularCheckNone()
        AddHousehold("10000002")
        AddMember("20000002", "10000002", "Maya", Today.AddYears(-28), "P")
        ' One set issued today holds two instruments: serial 1 of type C with empty ship-to
        ' fields, and serial 2 of type S with a ship-to address.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE, MAILED, CREATEUSERID, CREATEDTTM) VALUES (1, '20000002', '010', '011', 'P', '{0:yyyy-MM-dd}', '{0:yyyyMM}', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', 'N', 'setup', '{0:yyyy-MM-dd}')", Today)
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, DELIVERYSYSTEMTYPE, SERIALNO, ShipTo, ShipToAddress, ShipToCity, ShipToStateCD, ShipToZIPCode, CREATEUSERID, CREATEDTTM) VALUES (1, 1, 'C', '1', NULL, NULL, NULL, NULL, NULL, 'setup', '{0:yyyy-MM-dd}'), (2, 1, 'S', '2', 'P', '40 OAK LANE', 'Capital City', 'ZZ', '990020000', 'setup', '{0:yyyy-MM-dd}')", Today)
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID, CREATEUSERID, CREATEDTTM) VALUES (1, 202, 36, 102, 'setup', '{0:yyyy-MM-dd}'), (2, 206, 4, 104, 'setup', '{0:yyyy-MM-dd}')", Today)
        Dim agent = Instance.FoodInstrumentServiceAgent()

        ' Notifications are looked up by serial number. Serial 2 yields one order that carries the
        ' member, the name and the ship-to address, while serial 1 yields none.
        Dim order = agent.GetDirectShipmentOrderNotifications("2")
        Assert.Equal(1, order.Count)
        Dim item = CType(order(0), DirectShipmentNotificationItem)
        Assert.Equal("20000002", item.StateWicID)
        Assert.Contains("Maya", item.ParticipantName)
        Assert.Equal("40 OAK LANE", item.ShipToAddress)
        Assert.Equal("Milk, lactose-free, 1 gallon, shipped", item.ItemDescription)
        Assert.Empty(agent.GetDirectShipmentOrderNotifications("1"))
    End Sub

End Class
