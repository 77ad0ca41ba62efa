' Runs the vendor folder's jobs end to end against the fixture's central database: each test seeds
' rows through a helper, then works through the vendor web service, a service agent or the
' folder's own controls and windows, and checks the result in the returned objects or by querying
' the database again. Vendor data moves as XML: GetVendorInfo's reply is turned into a VendorInfo
' by Utilities.FromXMLToObject, and saves send it back through FromObjectToXML. Window tests log
' the application in first and use a WinForms Timer to act as the user inside modal dialogs. Every
' test that inserts a vendor gives it its own VENDORID and keys, so its counts and lookups only
' see its own rows.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' The jobs of VendorFolder (036), which works online: through the programs' SOAP clients, as its windows call them,
''' against the central web services stand-in and its database.
''' </summary>
Public Class VendorFolderJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' The one fixture xUnit shares across every test of this class. NewCentralHelper opens the
    ''' central database, both to seed rows and to check what a service call wrote.
    ''' </summary>
    Private ReadOnly mServices As WebServicesStandIn

    ''' <summary>
    ''' xUnit builds this class anew for each test and passes in the same fixture each time, so this
    ''' constructor runs before every test body.
    ''' </summary>
    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' Puts the shared fixture into online mode under the given user before the test makes any
        ' service or agent call.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>
    ''' VF1: the folder opens on the vendor's info with its physical address; a changed store name, saved as the folder
    ''' saves it, changes that vendor and adds none.
    ''' </summary>
    <Fact>
    Public Sub AVendorsProfileIsOpenedAndSaved()
        ' The helper reaches the same central database the service writes to, so the asserts below
        ' can check the stored row and not only the service's reply.
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('301', 'Corner Grocery', '3001', '3')")
        central.ExecuteNonQuery("INSERT INTO Address (AddressID, Address1, City, StateCd, ZIPCode) VALUES (3001, '12 Elm St', 'Springfield', 'ZZ', '12345')")
        ' The cross-reference links the address to the vendor by table name and string key. 'Phys'
        ' makes it the physical address and 'Y' keeps it active. Without this row the vendor would
        ' load with no address at all.
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (3001, 'VENDOR', '301', 3001, 'Phys', 'Y')")

        ' GetVendorInfo returns XML. FromXMLToObject deserialises it into the given type, and
        ' CType narrows the result to VendorInfo.
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("301"), GetType(VendorInfo)), VendorInfo)
        info.Vendor.TradeName = "Corner Grocery Store"
        ' The whole VendorInfo goes back as XML, and the service's reply is deserialised again. So
        ' saved reflects what the service returned, not the locally edited object.
        Dim saved = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().SaveVendorInfo(Utilities.FromObjectToXML(info)), GetType(VendorInfo)), VendorInfo)

        ' Index 0 works because the one seeded address is the vendor's only address.
        Assert.Equal("Springfield", info.Vendor.AddressesAndContacts.Addresses(0).City)
        Assert.Equal("Corner Grocery Store", saved.Vendor.TradeName)
        ' Reads the stored row directly, so a reply that echoed the new name without saving it
        ' would still fail here.
        Assert.Equal("Corner Grocery Store", central.ExecuteScalar("SELECT TRADENAME FROM VENDOR WHERE VENDORID = '301'"))
        ' A save that inserted a second vendor with no trade name would show up here as a count of
        ' 1.
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM VENDOR WHERE TRADENAME IS NULL")))
    End Sub

    ''' <summary>VF1 Page2: the shipped vendors' annual sales total is their Total Food plus Total Non-food, which the page
    ''' requires before it saves a change.</summary>
    <Fact>
    Public Sub TheShippedVendorsSalesTotalIsTheirFoodAndNonFoodSales()
        ' These three vendors are not inserted here; they come from the data the database already
        ' holds.
        For Each id In {"101", "102", "103"}
            Dim vendor = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo(id), GetType(VendorInfo)), VendorInfo).Vendor
            ' CDec makes the gross amount a Decimal like the two parts, so Assert.Equal compares
            ' values of one type. For example, food 1000 plus non-food 250 must equal a gross of
            ' 1250.
            Assert.Equal(CDec(vendor.AnnualGrossSalesAmount), vendor.AnnualTotalFoodValue + vendor.AnnualTotalNonFoodValue)
        Next
    End Sub

    ''' <summary>VF1: the printed Vendor Profile (Demographics tab) is read for the vendor with its physical address, status and owner.</summary>
    <Fact>
    Public Sub AVendorsPrintedProfileHoldsItsAddressAndStatus()
        ' An empty item for the Translator to fill from the service's XML.
        Dim profile As New VendorProfileListItem
        ' Call is needed because a Visual Basic statement cannot begin with New. fromXML fills the
        ' object passed to it, and the two dates bound the period the profile is read for.
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.VendorServices().GetVendorProfile("103", New Date(2024, 1, 1), New Date(2026, 12, 31)), CObj(profile))

        ' These expected values are those of vendor 103 in the preloaded data. The status is
        ' compared as its text, not its code.
        Assert.Equal("Capital Pharmacy", profile.TradeName)
        Assert.Equal("3 State Street", profile.PhysicalAddress1)
        Assert.Equal("Enrolled", profile.VendorStatus)
        Assert.Equal("Paul Pharma", profile.VendorOwnerListItems(0).OwnerName1)
    End Sub

    ''' <summary>VF1: an address removed from a vendor's profile, saved as the folder saves it, is no longer the vendor's.</summary>
    <Fact>
    Public Sub AnAddressRemovedFromAVendorsProfileIsNoLongerItsAddress()
        Dim central = mServices.NewCentralHelper()
        ' Vendor 307 gets a single active mailing address, so the vendor has exactly one
        ' cross-reference row before the save.
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('307', 'Pine Market', '3007', '3')")
        central.ExecuteNonQuery("INSERT INTO Address (AddressID, Address1, City, StateCd, ZIPCode) VALUES (3007, '7 Pine St', 'Springfield', 'ZZ', '12345')")
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (3007, 'VENDOR', '307', 3007, 'Mail', 'Y')")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("307"), GetType(VendorInfo)), VendorInfo)
        ' DataRow.Delete marks the typed row as Deleted instead of taking it out of the table, so
        ' the saved VendorInfo still carries the row as one to delete.
        info.Vendor.AddressesAndContacts.Addresses(0).Delete()

        ' The reply is discarded; only the database state is checked.
        Call ServiceInstance.VendorServices().SaveVendorInfo(Utilities.FromObjectToXML(info))

        ' The count covers every cross-reference row keyed to 307, whatever its type or Active
        ' flag. A row left behind merely marked inactive would also fail the test.
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM AddressCrossRef WHERE TableKey = '307'")))
    End Sub

    ''' <summary>The physical address a vendor's profile saves gives the vendor the PhysicalZipCode the rebate invoice reads (Fm3).</summary>
    <Fact>
    Public Sub AVendorsPhysicalAddressSavedInItsProfileIsItsPhysicalZipCode()
        Dim central = mServices.NewCentralHelper()
        ' Vendor 302 starts with no address, so the physical ZIP code can only come from the row
        ' added below.
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('302', 'Maple Market', '3002', '3')")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("302"), GetType(VendorInfo)), VendorInfo)
        ' NewAddressesRow builds a row with the table's columns but does not put it in the table
        ' yet; AddAddressesRow does that after the fields are set.
        Dim phys = info.Vendor.AddressesAndContacts.Addresses.NewAddressesRow()
        phys.TableName = "VENDOR" : phys.TableKey = "302" : phys.AddressType = "Phys" : phys.Active = "Y"
        ' Both keys are given -1, a value none of the seeded rows use.
        phys.AddressCrossRefID = -1 : phys.AddressID = -1
        phys.Address1 = "4 Oak Ave" : phys.City = "Springfield" : phys.StateCd = "ZZ" : phys.ZIPCode = "54321"
        ' Adding the row leaves it in the Added state, which is what the save receives.
        info.Vendor.AddressesAndContacts.Addresses.AddAddressesRow(phys)
        Call ServiceInstance.VendorServices().SaveVendorInfo(Utilities.FromObjectToXML(info))

        ' PhysicalZipCode is a column of VENDOR itself, so the save has to copy the physical
        ' address's ZIP code into the vendor row. The 54321 entered above must appear here.
        Assert.Equal("54321", central.ExecuteScalar("SELECT PhysicalZipCode FROM VENDOR WHERE VENDORID = '302'"))
    End Sub

    ''' <summary>VF4: the Redemption tab's history of a vendor holds its months' redemptions of the fiscal year asked for, its first month (October) among them.</summary>
    <Fact>
    Public Sub AVendorsRedemptionHistoryIsListed()
        Dim central = mServices.NewCentralHelper()
        ' MONTHOFREDEMPTION is a year-and-month string. This row is the October that opens fiscal
        ' year 2026, and the next row falls later in that year.
        central.ExecuteNonQuery("INSERT INTO REDEMPTIONHISTORY (VENDORID, MONTHOFREDEMPTION, NUMFIREDEEMED, AMOUNTOFFIREDEEMED) VALUES ('311', '202510', 12, 345.50)")
        central.ExecuteNonQuery("INSERT INTO REDEMPTIONHISTORY (VENDORID, MONTHOFREDEMPTION, NUMFIREDEEMED, AMOUNTOFFIREDEEMED) VALUES ('311', '202603', 8, 210.25)")

        Dim history As New RedemptionHistoryItems
        ' The second argument is the fiscal year asked for.
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.VendorServices().GetRedemptionHistory("311", 2026), history)

        ' The collection is cast to read its items. Both months belong to fiscal year 2026, so the
        ' sum is 345.50 + 210.25 = 555.75. If the October month were dropped, the sum would be
        ' only 210.25.
        Assert.Equal(555.75D, history.Cast(Of RedemptionHistoryItem)().Sum(Function(i) i.FoodInstrumentsRedeemedAmount))
    End Sub

    ''' <summary>VF4: the Redemption tab's years are the vendor's fiscal years (October starts the next), newest first.</summary>
    <Fact>
    Public Sub AVendorsFiscalYearsAreListedNewestFirst()
        Dim central = mServices.NewCentralHelper()
        ' The three months are inserted out of order, so the newest-first order asserted below has
        ' to come from the service. Here 202409 falls in fiscal year 2024, 202511 in 2026 (October
        ' starts the next year) and 202503 in 2025.
        central.ExecuteNonQuery("INSERT INTO REDEMPTIONHISTORY (VENDORID, MONTHOFREDEMPTION, NUMFIREDEEMED, AMOUNTOFFIREDEEMED) VALUES ('312', '202409', 3, 50)")
        central.ExecuteNonQuery("INSERT INTO REDEMPTIONHISTORY (VENDORID, MONTHOFREDEMPTION, NUMFIREDEEMED, AMOUNTOFFIREDEEMED) VALUES ('312', '202511', 4, 60)")
        central.ExecuteNonQuery("INSERT INTO REDEMPTIONHISTORY (VENDORID, MONTHOFREDEMPTION, NUMFIREDEEMED, AMOUNTOFFIREDEEMED) VALUES ('312', '202503', 5, 70)")

        Dim years As New FiscalYears
        ' The fiscal years come back as XML, which the Translator reads into the FiscalYears
        ' collection.
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.VendorServices().GetVendorFiscalYears("312"), years)

        ' The array comparison is order-sensitive, so {2026, 2025, 2024} checks both which years
        ' are listed and their order.
        Assert.Equal({2026, 2025, 2024}, years.Cast(Of FiscalYear)().Select(Function(y) CInt(y.Year)).ToArray())
    End Sub

    ''' <summary>
    ''' VF2: after an event is added the folder reloads the vendor's profile, whose wholesaler lists hold the wholesalers
    ''' of each kind (grocery, pharmacy).
    ''' </summary>
    <Fact>
    Public Sub TheWholesalersOfAKindAreListed()
        Dim central = mServices.NewCentralHelper()
        ' Wholesaler 901 is given type 1 only, so it must appear under kind 1 and nowhere under
        ' kind 2.
        central.ExecuteNonQuery("INSERT INTO WHOLESALER (WHOLESALERID, NAME) VALUES (901, 'Valley Foods')")
        central.ExecuteNonQuery("INSERT INTO WHOLESALERTYPE (WHOLESALERTYPEID, WHOLESALERID, WHOLESALERTYPE) VALUES (1, 901, 1)")

        ' GetWholesalers returns text, so these asserts test whether the name appears as a
        ' substring of the reply.
        Assert.Contains("Valley Foods", ServiceInstance.VendorServices().GetWholesalers(1))
        Assert.DoesNotContain("Valley Foods", ServiceInstance.VendorServices().GetWholesalers(2))
    End Sub

    ''' <summary>
    ''' VF2: a letter sent from the Letter Sent event (frmSendLetters, the letter type as its number) is saved as a Letter
    ''' Sent event of the vendor with its letter row, and comes back to the folder as that event.
    ''' </summary>
    <Fact>
    Public Sub ALetterSentIsSavedAsALetterSentEventOfTheVendor()
        Dim central = mServices.NewCentralHelper()
        ' Vendor 315 has no stamp number; the letter save needs only the vendor row.
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('315', 'Oak Market', '3')")

        ' The letter type passed is VendorApplication. The LETTER row below must store that type
        ' as its number, which this test expects to be "1".
        Dim saved = New VendorServicesAgent().SaveLettersSent("315", 0, False, FollowupActivitiesTypeEnum.GeneralFollowup, "", False, VendorLetterTypeEnum.VendorApplication, Date.Today, "Application sent", EventSubTypeEnum.None, "Application")

        ' Checks that the agent hands back the saved event as a VendorEvent.
        Assert.IsType(Of VendorEvent)(saved)
        ' ExecuteScalar reads only the first row's first column, so this checks the first event
        ' found for 315. Both sides are converted with CLng so the stored number compares by value
        ' with the enum.
        Assert.Equal(CLng(EventsTypeEnum.LetterSent), CLng(central.ExecuteScalar("SELECT TYPE FROM EVENT WHERE VENDORID = '315'")))
        Assert.Equal("1", CStr(central.ExecuteScalar("SELECT LETTERTYPE FROM LETTER WHERE VENDORID = '315'")))
    End Sub

    ''' <summary>
    ''' A monitoring visit scheduled from the Event Log (frmScheduleMonitoringVisit, Add Event, then Add Follow-up
    ''' under it) is an event of the vendor with the other as its follow-up, each keyed by its schedule's ID; its Details
    ''' (the dialog in View) show its date and monitor.
    ''' </summary>
    <Fact>
    Public Sub AScheduledMonitoringVisitIsAnEventAndAFollowupOfTheVendor()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('316', 'Elm Market', '3')")
        ' This agent saves both schedules; the second save depends on the ID the first one
        ' returns.
        Dim agent = Instance.VendorServicesAgent()
        Dim visit As New dsMonitoringVisit
        ' The leading value is 0 for this first schedule. The second schedule at 165 carries this
        ' one's returned SCHEDULEID there instead, which is what puts it under the first.
        visit.MONITORINGVISITSCHEDULE.AddMONITORINGVISITSCHEDULERow(0, 0, "316", 1, Date.Today.AddDays(7), EventsTypeEnum.ScheduleMonitoringVisit, Date.Today)
        ' The save returns the dataset with SCHEDULEID filled in, and row 0 holds the new ID.
        Dim eventId = agent.SaveScheduledMonitoringVisits(visit, "clinic1").MONITORINGVISITSCHEDULE(0).SCHEDULEID
        ' A fresh dataset keeps the first schedule's row from being sent again with the follow-up.
        visit = New dsMonitoringVisit
        visit.MONITORINGVISITSCHEDULE.AddMONITORINGVISITSCHEDULERow(eventId, 0, "316", 2, Date.Today.AddDays(14), EventsTypeEnum.ScheduleMonitoringVisit, Date.Today)
        Dim followupId = agent.SaveScheduledMonitoringVisits(visit, "clinic1").MONITORINGVISITSCHEDULE(0).SCHEDULEID

        ' The vendor is reloaded so that its events include the two schedules just saved.
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("316"), GetType(VendorInfo)), VendorInfo)
        ' Single throws unless exactly one event has the first schedule's ID.
        Dim visitEvent = info.VendorEvents.Cast(Of VendorEvent)().Single(Function(e) e.EventId = eventId)
        Assert.Equal(CInt(EventsTypeEnum.ScheduleMonitoringVisit), visitEvent.Type)
        ' The event's first follow-up must be the second schedule, matched by its returned ID.
        Assert.Equal(followupId, visitEvent.FollowupActivities(0).FollowUpActivityId)
        ' Logs the application in before a window is created; the service-only steps above do
        ' without it.
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        ' View mode with ScheduleID set to the first schedule's ID makes the dialog load that
        ' saved visit.
        Using details As New WIC.Windows.Vendor.frmScheduleMonitoringVisit With {.FormMode = WIC.Windows.Common.FormModeTypeEnum.View, .ScheduleID = eventId, .TotalVendors = 1}
            details.Show()
            ' Controls.Find with True searches nested containers as well, and Single requires
            ' exactly one match. The visit date must be the first schedule's date seven days
            ' ahead, not the follow-up's fourteen days.
            Assert.Equal(Date.Today.AddDays(7), CDate(CType(details.Controls.Find("uccDateOfVisit", True).Single(), WIC.Windows.Common.CalendarControl).Value))
            ' The monitor is read from the combo box's displayed text.
            Assert.Equal("Clara Clinic", details.Controls.Find("cboMonitoringResource", True).Single().Text)
        End Using
    End Sub

    ''' <summary>
    ''' VF2: a monitoring visit with two violations found (frmMonitoringVisit, through a vendor agent of its own) is saved with
    ''' both, and the Event Log's violation alert check then reads their total points and both as occurrences of their class.
    ''' </summary>
    <Fact>
    Public Sub AMonitoringVisitsViolationsReachTheAlertCheck()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('351', 'Maple Market', '3')")
        ' Classification B carries a second-occurrence disqualification length of 30, which the
        ' alert check reads back at 203.
        central.ExecuteNonQuery("INSERT INTO VIOLATIONCLASSIFICATION (VIOLATIONCLASSIFICATION, DESCRIPTION, SUBSEQUENTPERIOD, SECONDOCCURRENCEDISQLENGTH) VALUES ('B', 'Class B', 12, 30)")
        ' The two violation types are both class B and worth 3 and 5 sanction points.
        central.ExecuteNonQuery("INSERT INTO VIOLATIONTYPE (CATEGORY, VIOLATIONTYPEID, DESCRIPTION, SANCTIONPOINTS, ACTIVE, CLASSIFICATION) VALUES ('Federal', '91', 'Prices not posted', 3, 'Y', 'B')")
        central.ExecuteNonQuery("INSERT INTO VIOLATIONTYPE (CATEGORY, VIOLATIONTYPEID, DESCRIPTION, SANCTIONPOINTS, ACTIVE, CLASSIFICATION) VALUES ('State', '92', 'Ineligible items sold', 5, 'Y', 'B')")
        Dim visit As New MonitoringVisit With {.VendorId = "351", .MonitorResourceID = 1, .VisitDate = Date.Today}
        ' Each violation carries the same points as its type, and their total is what
        ' GetTotalViolations is checked against.
        visit.Violations.Add(New Violation With {.VendorId = "351", .Category = "Federal", .ViolationTypeCode = "91", .IdentifiedDate = Date.Today, .OccurredDate = Now, .SanctionPoints = 3})
        visit.Violations.Add(New Violation With {.VendorId = "351", .Category = "State", .ViolationTypeCode = "92", .IdentifiedDate = Date.Today, .OccurredDate = Now, .SanctionPoints = 5})

        ' "11" is the event type saved. The assert at 200 looks for an event of type 11 with the
        ' returned EventId.
        Dim saved = New VendorServicesAgent().SaveMonitoringVisitEvent(Date.Today, "Monitoring Visit", "11", visit)
        ' Each reply gets its own dataset, because ReadXml fills the tables of one dataset from
        ' one reply.
        Dim total As New dsViolationAlert, occurrences As New dsViolationAlert
        ' The service returns an XML string, which a StringReader feeds to ReadXml.
        total.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetTotalViolations("351")))
        occurrences.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetViolationAlertbyClassification("351", "B")))

        Assert.Equal(1L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EVENT WHERE VENDORID = '351' AND TYPE = 11 AND EVENTID = " & saved.EventId)))
        ' 3 + 5 = 8. The S suffix makes 8 a Short, so it compares with TotalSanctionPoints as the
        ' same type.
        Assert.Equal(8S, total.dtViolationCount(0).TotalSanctionPoints)
        ' Sorting the type IDs keeps the check from depending on the order the service returns its
        ' rows in.
        Assert.Equal({"91", "92"}, occurrences.dtViolationAlert.Select(Function(r) r.ViolationTypeId).OrderBy(Function(t) t))
        ' Both violations are class B, so every row carries the same 30. Reading row 1 also shows
        ' that a second row exists.
        Assert.Equal("30", occurrences.dtViolationAlert(1).SecondOCCURRENCEDISQLENGTH)
    End Sub

    ''' <summary>VF1: a primary agency picked alone on Demographics page 3 (no other agency shared) goes into the vendor's agencies.</summary>
    <Fact>
    Public Sub APrimaryAgencyPickedAloneIsAmongTheVendorsAgencies()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        ' Loads the logged-in user's permissions for the two arguments given, before the
        ' Demographics control is built.
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        ' Vendor 103 comes from the preloaded data.
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("103"), GetType(VendorInfo)), VendorInfo)
        ' Using disposes the control and its host form at the end of the block. The VendorInfo
        ' stays referenced by info, so the assert after the block still reads it.
        Using host As New DRALENIA.BPDS.Windows.Forms.Form, demographics As New VendorFolder.ctlDemographics With {.VendorInfo = info}
            host.Controls.Add(demographics)
            ' The control is hosted on a shown form so its child controls are created and
            ' Controls.Find on the host can reach them.
            host.Show()
            ' Initialize fills the pages from the VendorInfo given in the With block.
            demographics.Initialize()
            Dim tabs = CType(host.Controls.Find("utcDemographics", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabControl)
            ' Page 3 is made the selected tab first. Controls on a tab page that was never shown
            ' may not be fully set up, and the combo box below needs its list bound.
            tabs.SelectedTab = CType(host.Controls.Find("utpPage3", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab
            ' SelectedValue picks the agency whose value member is "010".
            CType(host.Controls.Find("cboPrimaryAgency", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = "010"
            ' Copies page 3's controls back into info.VendorAgencies, the collection the assert
            ' reads.
            demographics.GetPageThreeControlValues()
        End Using
        ' Single requires exactly one agency to be marked primary, and that agency must be 010.
        Assert.Equal("010", info.VendorAgencies.Cast(Of VendorAgency)().Single(Function(a) a.IsPrimaryAgency).AgencyId)
    End Sub

    ''' <summary>Demographics page 3 of a vendor with no primary agency chosen is refused for its Primary Agency.</summary>
    <Fact>
    Public Sub APageThreeWithNoPrimaryAgencyIsRefused()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        ' Vendor 308 is given no agency associations, so page 3 opens with no primary agency.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('308', 'No Agency Market', '3008', '3')")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("308"), GetType(VendorInfo)), VendorInfo)
        ' Declared outside the Using so the assert can still read the exception after the form is
        ' disposed.
        Dim refused As FormVerificationException = Nothing
        Using host As New DRALENIA.BPDS.Windows.Forms.Form, demographics As New VendorFolder.ctlDemographics With {.VendorInfo = info}
            host.Controls.Add(demographics)
            host.Show()
            demographics.Initialize()
            Dim tabs = CType(host.Controls.Find("utcDemographics", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabControl)
            tabs.SelectedTab = CType(host.Controls.Find("utpPage3", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab
            ' Assert.Throws fails unless PageThreeVerify throws exactly this exception type, and
            ' it returns that exception.
            refused = Assert.Throws(Of FormVerificationException)(Sub() demographics.PageThreeVerify())
        End Using
        ' Other broken rules may be listed too; the test only needs one whose Tag is
        ' "PrimaryAgency".
        Assert.Contains(refused.BrokenRules.Cast(Of DRALENIA.BPDS.Rule)(), Function(r) r.Tag = "PrimaryAgency")
    End Sub

    ''' <summary>The primary agency moved on Demographics page 3 to an agency already shared, the old primary
    ''' staying shared, is the vendor's new primary agency.</summary>
    <Fact>
    Public Sub APrimaryAgencyMovedToASharedAgencyIsTheNewPrimary()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('306', 'Two Agency Market', '3006', '3')")
        ' Agency 000 starts as primary and 010 as shared. This multi-row VALUES insert adds both
        ' in one statement.
        central.ExecuteNonQuery("INSERT INTO VENDORLAASSOCIATION (VENDORID, AGENCYID, PRIMARYAGENCY) VALUES ('306', '000', 'Y'), ('306', '010', 'N')")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("306"), GetType(VendorInfo)), VendorInfo)
        Using host As New DRALENIA.BPDS.Windows.Forms.Form, demographics As New VendorFolder.ctlDemographics With {.VendorInfo = info}
            host.Controls.Add(demographics)
            host.Show()
            demographics.Initialize()
            Dim tabs = CType(host.Controls.Find("utcDemographics", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabControl)
            tabs.SelectedTab = CType(host.Controls.Find("utpPage3", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabPageControl).Tab
            ' Moves the primary choice to 010, the agency that was shared.
            CType(host.Controls.Find("cboPrimaryAgency", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = "010"
            Dim sharedAgencies = CType(host.Controls.Find("lstSharedAgencies", True).Single(), System.Windows.Forms.ListBox)
            ' Looks up the index of agency 000 in the list by AgencyId and selects it, so the old
            ' primary stays shared. If 000 were not in the list, FindIndex would give -1 and
            ' SetSelected would throw.
            sharedAgencies.SetSelected(sharedAgencies.Items.Cast(Of WIC.Utilities.Agency)().ToList().FindIndex(Function(a) a.AgencyId = "000"), True)
            demographics.GetPageThreeControlValues()
        End Using
        ' Exactly one agency may be primary after the move, and it must be 010.
        Assert.Equal("010", info.VendorAgencies.Cast(Of VendorAgency)().Single(Function(a) a.IsPrimaryAgency).AgencyId)
    End Sub

    ''' <summary>VF3: an Inventory Audit - First Visit added to the Event Log opens on a new audit, which its Initial
    ''' Inventory saves under a new Inventory Audit event of the vendor.</summary>
    <Fact>
    Public Sub AnInventoryAuditFirstVisitAddedIsSavedUnderItsEvent()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim central = mServices.NewCentralHelper()
        ' Turns on INCLUDEININVENTORYAUDIT for items 201 and 202. Rerunning the update leaves them
        ' as they are.
        central.ExecuteNonQuery("UPDATE FOODDISTRIBUTIONITEM SET INCLUDEININVENTORYAUDIT = 'Y' WHERE DISTRIBUTIONITEMID IN (201, 202)")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        ' Stays Nothing if the entry window never appears. CLng(Nothing) is then 0, so the final
        ' assert fails.
        Dim audits As Object = Nothing
        ' Makes sure Initial Inventory is opened only once; later ticks on frmInvAud fall through
        ' to the cancel branch.
        Dim opened As Boolean = False
        Using host As New DRALENIA.BPDS.Windows.Forms.Form, events As New VendorFolder.ctlEvents With {.VendorInfo = info},
              user As New System.Windows.Forms.Timer With {.Interval = 300}
            host.Controls.Add(events)
            host.Show()
            events.Initialize()
            ' The user picks the event, opens Initial Inventory once, then cancels each window (closing any message box).
            AddHandler user.Tick, Sub()
                                      ' OpenForms is copied with ToList because closing a message
                                      ' box directly in this loop changes that collection.
                                      For Each window In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Visible).ToList()
                                          ' The click is posted with BeginInvoke so the tick
                                          ' handler returns first. If the button opens a modal
                                          ' window, a direct PerformClick would block this handler
                                          ' inside that window.
                                          Dim click = Sub(name As String) window.BeginInvoke(New Action(AddressOf CType(window.Controls.Find(name, True).Single(), System.Windows.Forms.Button).PerformClick))
                                          ' Windows are matched by type name, so a form class that
                                          ' is renamed stops being driven.
                                          Select Case window.GetType().Name
                                              Case "frmEvents"
                                                  ' Single throws unless exactly one list item has
                                                  ' this text.
                                                  CType(window.Controls.Find("LvwVendorEvents", True).Single(), System.Windows.Forms.ListView).Items.Cast(Of System.Windows.Forms.ListViewItem)().Single(Function(i) i.Text = "Inventory Audit - First Visit").Selected = True
                                                  click("btnOK")
                                              Case "frmInvAud"
                                                  If Not opened Then
                                                      opened = True
                                                      click("btnEnter1stList")
                                                  ElseIf Not System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Any(Function(f) f.Visible AndAlso f.GetType().Name = "frmInvAud_Entry") Then
                                                      click("btnCancel")
                                                  End If
                                              Case "frmInvAud_Entry"
                                                  ' The count is taken while the entry window is open,
                                                  ' after opening Initial Inventory has saved the
                                                  ' audit and before any cancel can change it. Type 53
                                                  ' with FirstVisit 'Y' picks out first-visit audits
                                                  ' of vendor 101.
                                                  audits = central.ExecuteScalar("SELECT COUNT(*) FROM InvAudit a JOIN EVENT e ON e.EVENTID = a.EventID WHERE e.VENDORID = '101' AND e.TYPE = 53 AND a.FirstVisit = 'Y'")
                                                  click("btnCancel")
                                              Case Else
                                                  ' Any message box is closed so the flow never waits
                                                  ' on it.
                                                  If window.GetType().Name.Contains("MessageBox") Then window.Close()
                                          End Select
                                      Next
                                  End Sub
            ' The timer must start before AddEvent, because AddEvent does not return until its
            ' modal windows close.
            user.Start()
            events.AddEvent()
        End Using
        ' Exactly one first-visit audit event for vendor 101 must exist at the moment Initial
        ' Inventory was open.
        Assert.Equal(1L, CLng(audits))
    End Sub

    ''' <summary>VF3: a new Inventory Audit - First Visit whose Initial Inventory is saved with an item, then cancelled and
    ''' answered No to saving (064 frmInvAud), leaves neither the audit nor its event.</summary>
    <Fact>
    Public Sub AnInventoryAuditCancelledWithoutSavingLeavesNoAudit()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("UPDATE FOODDISTRIBUTIONITEM SET INCLUDEININVENTORYAUDIT = 'Y' WHERE DISTRIBUTIONITEMID IN (201, 202)")
        ' Counts every Inventory Audit (type 53) of vendor 101, first visit or not.
        Dim audits As String = "SELECT COUNT(*) FROM InvAudit a JOIN EVENT e ON e.EVENTID = a.EventID WHERE e.VENDORID = '101' AND e.TYPE = 53"
        ' The count before is kept because 101 may already hold audits; the test compares before
        ' and after instead of expecting zero.
        Dim before As Long = CLng(central.ExecuteScalar(audits))
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        ' The flags enforce the order opened, then saved, then cancelled. answered records whether
        ' a question box offering No appeared.
        Dim opened As Boolean = False, saved As Boolean = False, cancelled As Boolean = False, answered As Boolean = False
        Using host As New DRALENIA.BPDS.Windows.Forms.Form, events As New VendorFolder.ctlEvents With {.VendorInfo = info},
              user As New System.Windows.Forms.Timer With {.Interval = 300}
            host.Controls.Add(events)
            host.Show()
            events.Initialize()
            ' The user enters one item in Initial Inventory and saves it, then cancels the audit and answers No.
            AddHandler user.Tick, Sub()
                                      ' This one snapshot is also used in the audit window's
                                      ' check, so the check sees the same set of windows as the
                                      ' loop.
                                      Dim forms = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Visible).ToList()
                                      For Each window In forms
                                          Dim click = Sub(name As String) window.BeginInvoke(New Action(AddressOf CType(window.Controls.Find(name, True).Single(), System.Windows.Forms.Button).PerformClick))
                                          Select Case window.GetType().Name
                                              Case "frmEvents"
                                                  CType(window.Controls.Find("LvwVendorEvents", True).Single(), System.Windows.Forms.ListView).Items.Cast(Of System.Windows.Forms.ListViewItem)().Single(Function(i) i.Text = "Inventory Audit - First Visit").Selected = True
                                                  click("btnOK")
                                              Case "frmInvAud"
                                                  If Not opened Then
                                                      opened = True
                                                      click("btnEnter1stList")
                                                  ElseIf saved AndAlso Not cancelled AndAlso Not forms.Any(Function(f) f.GetType().Name = "frmInvAud_Entry" OrElse f.GetType().Name.Contains("MessageBox")) Then
                                                      cancelled = True
                                                      click("btnCancel")
                                                  End If
                                              Case "frmInvAud_Entry"
                                                  If Not saved Then
                                                      saved = True
                                                      Dim staff = CType(window.Controls.Find("cboVisitingStaffMember", True).Single(), System.Windows.Forms.ComboBox)
                                                      ' Picks the first staff member whose UserId is not
                                                      ' empty, skipping any blank entry in the list.
                                                      staff.SelectedItem = staff.Items.Cast(Of WIC.Security.UserProfile)().First(Function(p) p.UserId <> "")
                                                      Dim grid = CType(window.Controls.Find("dgv", True).Single(), System.Windows.Forms.DataGridView)
                                                      ' A combo cell has to be in edit mode before a food
                                                      ' can be chosen, so the Food_Name cell of row 0 is
                                                      ' made current and put in edit.
                                                      grid.CurrentCell = grid.Rows(0).Cells("Food_Name")
                                                      grid.BeginEdit(True)
                                                      ' While editing, the cell's editing control is a
                                                      ' ComboBox, and index 0 picks the first food in it.
                                                      CType(grid.EditingControl, System.Windows.Forms.ComboBox).SelectedIndex = 0
                                                      ' Marking the cell dirty lets EndEdit commit the
                                                      ' chosen food to the cell value.
                                                      grid.NotifyCurrentCellDirty(True)
                                                      grid.EndEdit()
                                                      Dim row = grid.Rows(0)
                                                      ' Price, shelf and storage counts are set directly
                                                      ' on the row's cells, with no edit mode.
                                                      row.Cells("Price").Value = 2.5D : row.Cells("Shelf").Value = 3 : row.Cells("Storage").Value = 1
                                                      click("btnSave")
                                                  End If
                                              Case Else
                                                  If window.GetType().Name.Contains("MessageBox") Then
                                                      ' The '&' access-key markers are stripped before
                                                      ' comparing, so "&No" matches "No".
                                                      Dim no = window.Controls.OfType(Of System.Windows.Forms.Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No")
                                                      ' OrElse keeps answered true once any box with No
                                                      ' has appeared.
                                                      answered = answered OrElse no IsNot Nothing
                                                      ' A box with no No button, such as an information
                                                      ' message, is simply closed.
                                                      If no IsNot Nothing Then no.PerformClick() Else window.Close()
                                                  End If
                                          End Select
                                      Next
                                  End Sub
            user.Start()
            events.AddEvent()
        End Using
        ' Without this, the count check alone could pass even if the save question never appeared.
        Assert.True(answered)
        ' The audit count must be back to what it was before, so neither the audit nor its event
        ' remains.
        Assert.Equal(before, CLng(central.ExecuteScalar(audits)))
    End Sub

    ''' <summary>VF3: an inventory audit's invoice item whose comments are cleared and applied with Next Item (064
    ''' frmInvAud_Invoices) is saved with no comments.</summary>
    <Fact>
    Public Sub AnInvoiceItemsCommentsClearedAreSavedCleared()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim central = mServices.NewCentralHelper()
        ' Seeds one invoice line with a comment for audit 9101, which the window opens below.
        central.ExecuteNonQuery("INSERT INTO InvAuditInvoice (InvAuditID, DistributionItemID, Wholesaler, QtyReceived, UnitPrice, Comments, DateReceived) VALUES (9101, 201, 'Acme Foods', 5, 2.50, 'Late delivery', '2026-01-05')")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        ' The window looks up item descriptions by DistributionItemId, so item 201 is given one.
        Dim milk As New Dictionary(Of Long, WIC.FoodInstruments.FoodDistributionItem) From {{201, New WIC.FoodInstruments.FoodDistributionItem With {.DistributionItemId = 201, .Description = "Milk"}}}
        ' UseUPC "N" and an empty UPC dictionary keep the window on items rather than UPCs. Edit
        ' mode lets the comment be changed and saved.
        Using window As New WIC.Windows.Vendor.frmInvAud_Invoices(New InvAudit With {.InvAuditID = 9101, .UseUPC = "N"}, milk, New Dictionary(Of String, WIC.FoodInstruments.UPC), info) With {.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit}
            window.Show()
            ' The user clicks the item's row, clears its comments, then clicks Next Item and OK.
            Dim grid = CType(window.Controls.Find("dgv", True).Single(), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("Comments", 0)
            grid.Rows(0).Selected = True
            ' Setting CurrentCell does not raise CellClick, so the protected OnCellClick is
            ' invoked through reflection to act as a mouse click on the Comments cell of row 0.
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New System.Windows.Forms.DataGridViewCellEventArgs(grid.Columns("Comments").Index, 0)})
            window.Controls.Find("txtComments", True).Single().Text = ""
            ' Next Item applies the cleared comment to the row, then OK saves it; the order
            ' matters.
            For Each name In {"btnNext", "btnOK"}
                CType(window.Controls.Find(name, True).Single(), System.Windows.Forms.Button).PerformClick()
            Next
        End Using
        ' IFNULL turns NULL into '', so a cleared comment passes whether it is stored as NULL or
        ' as an empty string.
        Assert.Equal("", central.ExecuteScalar("SELECT IFNULL(Comments, '') FROM InvAuditInvoice WHERE InvAuditID = 9101"))
    End Sub

    ''' <summary>Compliance Buy > Create EBA (064 frmComplianceBuyNewEBA): the buyer saved as a participant within a transaction
    ''' its manager holds open is written in that transaction.</summary>
    <Fact>
    Public Sub AComplianceBuyParticipantIsSavedWithinAnOpenTransaction()
        ' The manager is used directly, with no service in between, so the test controls its
        ' transaction.
        Dim manager As New VendorManager()
        ' The transaction is opened on the manager's own DBHelper before the save and committed
        ' after it, so the save has to write within that open transaction.
        manager.DBHelper.BeginTrans()
        manager.SaveEBTComplianceBuyParticipant("Ann", "B", "Buyer", "C", New Date(2021, 4, 5), "39000001", "49000001")
        manager.DBHelper.CommitTrans()

        ' STATEWICID matches the first of the two numbers passed to the save; the count is read
        ' after commit through the same helper.
        Assert.Equal(1L, CLng(manager.DBHelper.ExecuteScalar("SELECT COUNT(*) FROM ComplianceBuyParticipant WHERE STATEWICID = '39000001'")))
    End Sub

    ''' <summary>A returned compliance buy's Finish asks its meeting's date and time (064 frmComplianceBuyMeeting) into the
    ''' returned compliance buy that the meeting letter reads.</summary>
    <Fact>
    Public Sub AReturnedComplianceBuysFinishAsksItsMeeting()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        ' Set when the meeting dialog appears, so the assert can tell that Finish opened it.
        Dim meeting As WIC.Windows.Vendor.frmComplianceBuyMeeting = Nothing
        ' Counts how often the wizard has been found alone: the first time Finish is pressed,
        ' after that Cancel.
        Dim finishes As Integer = 0
        ' The wizard is built for vendor 101's info in Add mode, with an empty follow-up as its
        ' occurrence.
        Using wizard As New VendorFolder.frmComplianceBuyChecksReturnedWizard(info) With {.Occurence = New FollowupActivity, .Mode = WIC.Windows.Common.FormModeTypeEnum.Add},
              user As New System.Windows.Forms.Timer With {.Interval = 300}
            ' The user presses Finish once, cancels the meeting and then the wizard (closing any message box).
            AddHandler user.Tick, Sub()
                                      For Each window In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Visible).ToList()
                                          Dim click = Sub(name As String) window.BeginInvoke(New Action(AddressOf CType(window.Controls.Find(name, True).Single(), System.Windows.Forms.Button).PerformClick))
                                          ' The meeting dialog is kept for the asserts and
                                          ' cancelled at once.
                                          If TypeOf window Is WIC.Windows.Vendor.frmComplianceBuyMeeting Then
                                              meeting = CType(window, WIC.Windows.Vendor.frmComplianceBuyMeeting)
                                              click("btnCancel")
                                          ElseIf window Is wizard AndAlso System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Count(Function(f) f.Visible) = 1 Then
                                              finishes += 1
                                              ' Trace: first lone tick, finishes = 1, Finish; the
                                              ' meeting opens and is cancelled. Next lone tick,
                                              ' finishes = 2, Cancel, and ShowDialog returns.
                                              click(If(finishes = 1, "btnFinish", "btnCancel"))
                                          ElseIf window.GetType().Name.Contains("MessageBox") Then
                                              window.Close()
                                          End If
                                      Next
                                  End Sub
            user.Start()
            ' ShowDialog blocks until the wizard closes; the timer's ticks run inside its message
            ' loop.
            wizard.ShowDialog()
        End Using
        Assert.NotNull(meeting)
        ' The meeting's returned compliance buy must carry the vendor from the wizard's info.
        Assert.Equal("101", meeting.ReturnedComplianceBuy.VendorId)
    End Sub

    ''' <summary>Finish on the empty first benefit page of a returned compliance buy, its meeting given, asks for the
    ''' benefit number (the page's own check) and stops at no conversion of the empty number.</summary>
    <Fact>
    Public Sub FinishOnTheEmptyFirstBenefitPageAsksForTheBenefitNumber()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        Dim shown As New List(Of String)
        Dim finishes As Integer = 0
        Using wizard As New VendorFolder.frmComplianceBuyChecksReturnedWizard(info) With {.Occurence = New FollowupActivity, .Mode = WIC.Windows.Common.FormModeTypeEnum.Add},
              user As New System.Windows.Forms.Timer With {.Interval = 300}
            ' The user presses Finish once, gives the meeting 10:30 AM, reads each message and then cancels the wizard.
            AddHandler user.Tick, Sub()
                                      For Each window In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Visible).ToList()
                                          Dim click = Sub(name As String) window.BeginInvoke(New Action(AddressOf CType(window.Controls.Find(name, True).Single(), System.Windows.Forms.Button).PerformClick))
                                          If TypeOf window Is WIC.Windows.Vendor.frmComplianceBuyMeeting Then
                                              ' Gives the meeting a time before OK, so the flow
                                              ' goes past the meeting onto the benefit page's own
                                              ' check.
                                              CType(window.Controls.Find("umeMeetingTime", True).Single(), WIC.Windows.Common.UltraMaskedEditControl).Value = "10:30 AM"
                                              click("btnOK")
                                          ElseIf window.GetType().Name.Contains("MessageBox") Then
                                              ' The text of the message box is read from its
                                              ' private field msgbox_text through reflection.
                                              shown.Add(CStr(window.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(window)))
                                              window.Close()
                                          ElseIf window Is wizard AndAlso System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Count(Function(f) f.Visible) = 1 Then
                                              finishes += 1
                                              click(If(finishes = 1, "btnFinish", "btnCancel"))
                                          End If
                                      Next
                                  End Sub
            user.Start()
            wizard.ShowDialog()
        End Using
        ' No message may mention DBNull, so the empty benefit number must not reach a conversion.
        Assert.DoesNotContain(shown, Function(m) m.Contains("DBNull"))
        ' At least one message must ask for the Benefit Number.
        Assert.Contains(shown, Function(m) m.Contains("Benefit Number"))
    End Sub

    ''' <summary>The meeting letter a returned compliance buy's Finish sends (frmSendLetters) shows its letter type.</summary>
    <Fact>
    Public Sub TheComplianceBuyMeetingLetterNamesItsType()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")

        ' GetLetterDescription is called on the class itself, with no form instance.
        Assert.Equal("Compliance Buy Meeting", WIC.Windows.Vendor.frmSendLetters.GetLetterDescription(VendorLetterTypeEnum.ComplianceBuyMeeting))
    End Sub

    ''' <summary>A Waiting List letter sent from the folder to 104's owner at its physical address is made (frmSendLetters).</summary>
    <Fact>
    Public Sub AWaitingListLetterToTheOwnerAtThePhysicalAddressIsMade()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim infos As New VendorInfos
        ' A single vendor, 104, from the preloaded data, is the generator's only vendor.
        infos.Add(CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("104"), GetType(VendorInfo)), VendorInfo))
        ' The generator adds a report definition to this list for each letter it makes, which
        ' later tests read.
        Dim definitions As New List(Of WIC.MailMerge.MailMergeReportDefinition)
        Dim blank As String = ""
        Dim day As Date = Today
        ' Nothing is passed for the inputs this letter does not use.
        Dim generator As New WIC.Windows.Vendor.LetterMailMergeGenerator(infos, definitions, Nothing, Nothing, Nothing, Nothing, Nothing, blank, day, blank)
        generator.chkAllOwners = True
        ' The two flags choose the recipients (all owners) and the address (physical) the letter
        ' goes to.
        generator.chkPhysical = True

        generator.MainLoop(VendorLetterTypeEnum.vltWaitingLetter)

        ' At least one letter must be produced for vendor 104.
        Assert.True(generator.VendorLetterCount > 0)
    End Sub

    ''' <summary>The template of each vendor letter (LetterMailMergeGenerator) is in Templates/ and each of its
    ''' «fields» is one its letter's definition merges.</summary>
    <Fact>
    Public Sub EachVendorLettersTemplateIsShippedWithTheFieldsItsLetterMerges()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim infos As New VendorInfos
        infos.Add(CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("104"), GetType(VendorInfo)), VendorInfo))
        Dim definitions As New List(Of WIC.MailMerge.MailMergeReportDefinition)
        ' One empty item in each collection gives letters that read term disqualifications or
        ' scheduled trainings a row to merge.
        Dim terms As New TermDisqualifications From {New TermDisqualification}
        Dim trainings As New TrainingScheduledItems From {New TrainingScheduledItem}
        Dim blank As String = ""
        Dim day As Date = Today
        ' GetValues returns one entry per name, so names that share a value appear twice, and
        ' Distinct runs each letter only once. The compliance buy meeting letter is left out; the
        ' last test drives it with a returned buy's checks.
        For Each letter As VendorLetterTypeEnum In [Enum].GetValues(GetType(VendorLetterTypeEnum)).Cast(Of VendorLetterTypeEnum)().Distinct().Where(Function(l) l <> VendorLetterTypeEnum.vltComplianceBuyMeeting)
            ' A new generator for each letter, all writing into the same definitions list, so
            ' every letter's result gathers in one place.
            Dim generator As New WIC.Windows.Vendor.LetterMailMergeGenerator(infos, definitions, terms, trainings, New StampReplacementItem, New MonitoringVisit, New StampIssuance, blank, day, blank)
            generator.chkAllOwners = True
            generator.chkPhysical = True
            generator.MainLoop(letter)
        Next

        ' Keeps only definitions that produced at least one letter item naming a template file.
        Dim letters = definitions.Where(Function(d) d.DataSource.Count > 0 AndAlso Not String.IsNullOrEmpty(CType(d.DataSource(0), VendorLetterItem).TemplateFileName)).ToList()
        For Each definition In letters
            ' The Templates folder is looked for one level above the test run's base directory.
            Dim template As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Templates", CType(definition.DataSource(0), VendorLetterItem).TemplateFileName))
            ' «(\w+)» captures the name between the guillemets, so «LastName» gives LastName.
            For Each mark As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(template, "«(\w+)»")
                ' Every field named in the template must have a field mapping in that letter's
                ' definition.
                Assert.Contains(definition.FieldMappings.Cast(Of WIC.MailMerge.MailMergeFieldMapping)(), Function(m) m.MailMergeField = mark.Groups(1).Value)
            Next
        Next
        ' More than 25 letters with templates must have been checked, so the loop cannot pass
        ' while checking almost nothing.
        Assert.True(letters.Count > 25)
    End Sub

    ''' <summary>The Vendor Denial letter (frmSendLetters, as frmDenyVendor opens it for All Owners at the Physical
    ''' address) carries the denial reasons it was given.</summary>
    <Fact>
    Public Sub AVendorDenialLetterCarriesItsReasons()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("104"), GetType(VendorInfo)), VendorInfo)
        ' Nothing is passed as the first argument; the vendor's info and the letter type are what
        ' the letter is built from.
        Dim letter As New WIC.Windows.Vendor.frmSendLetters(Nothing, info, VendorLetterTypeEnum.VendorDenial)
        letter.DenialReasons = New DenialReasons From {New DenialReason With {.Reason = "Incomplete application"}, New DenialReason With {.Reason = "Failed price limits"}}
        ' Find(...)(0) takes the first control with that name.
        CType(letter.Controls.Find("chkAllOwners", True)(0), Windows.Forms.CheckBox).Checked = True
        CType(letter.Controls.Find("chkPhysical", True)(0), Windows.Forms.CheckBox).Checked = True

        ' Builds the report definition and its letter items from the form's settings and the
        ' denial reasons.
        letter.GetMailMergeFieldValues()

        ' The second reason given must land in DeniedReason2, so the reasons fill the numbered
        ' fields in the order they were given.
        Assert.Equal("Failed price limits", CType(letter.ReportDefinition.DataSource(0), VendorLetterItem).DeniedReason2)
    End Sub

    ''' <summary>A store contact given the Salutation dictionary's Ms. (whose code 061 ctlContactManager saves) is
    ''' greeted "Dear Ms. Stockton:" by the Vendor Application letter, whose template reads «Salutation» «LastName».</summary>
    <Fact>
    Public Sub AStoreContactGivenMsIsGreetedMsInALetter()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('705', 'Stockton Foods', '3')")
        central.ExecuteNonQuery("INSERT INTO Address (AddressID, Address1, City, StateCd, ZIPCode) VALUES (7051, '5 Oak St', 'Springfield', 'ZZ', '12345')")
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (7051, 'VENDOR', '705', 7051, 'Phys', 'Y')")
        ' INSERT ... SELECT stores the Salutation dictionary's code (EXTERNALID) for "Ms.", not
        ' its text. If that dictionary entry did not exist, no contact row would be inserted.
        central.ExecuteNonQuery("INSERT INTO Contact (ContactID, Salutation, FirstName, LastName) SELECT 7051, EXTERNALID, 'Sandra', 'Stockton' FROM REFERENCEDICTIONARY WHERE CATEGORY = 'Salutation' AND DESCRIPTION = 'Ms.'")
        ' Links the contact to vendor 705 as its store contact ('WicContact').
        central.ExecuteNonQuery("INSERT INTO ContactCrossRef (ContactCrossRefID, TableName, TableKey, ContactID, ContactType, Active) VALUES (7051, 'VENDOR', 705, 7051, 'WicContact', 'Y')")
        Dim infos As New VendorInfos
        infos.Add(CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("705"), GetType(VendorInfo)), VendorInfo))
        Dim definitions As New List(Of WIC.MailMerge.MailMergeReportDefinition)
        Dim blank As String = ""
        Dim day As Date = Today
        Dim generator As New WIC.Windows.Vendor.LetterMailMergeGenerator(infos, definitions, Nothing, Nothing, Nothing, Nothing, Nothing, blank, day, blank)
        ' Sends the letter to the store contact at the physical address.
        generator.chkStoreContact = True
        generator.chkPhysical = True

        generator.MainLoop(VendorLetterTypeEnum.vltVendorApplication)

        ' There is one vendor and one contact, so the first definition's first item is that
        ' contact's letter.
        Dim letter = CType(definitions(0).DataSource(0), VendorLetterItem)
        ' Salutation must hold the dictionary's description, not the stored code, for the greeting
        ' to read as expected.
        Assert.Equal("Dear Ms. Stockton:", "Dear " & letter.Salutation & " " & letter.LastName & ":")
    End Sub

    ''' <summary>VF3: an item's Include box ticked in the inventory audit's item list (064 frmInvAud_Items) and Enter pressed at
    ''' once, its edit still open, is saved.</summary>
    <Fact>
    Public Sub AnAuditItemTickedAndEnterPressedAtOnceIsSaved()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim central = mServices.NewCentralHelper()
        ' Item 204 is set to 'N' first, so a 'Y' afterwards can only come from the tick saved
        ' below.
        central.ExecuteNonQuery("UPDATE FOODDISTRIBUTIONITEM SET INCLUDEININVENTORYAUDIT = 'N' WHERE DISTRIBUTIONITEMID = 204")
        Using window As New WIC.Windows.Vendor.frmInvAud_Items(True) With {.UseUPC = False, .FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit},
              user As New System.Windows.Forms.Timer With {.Interval = 200}
            ' Every tick closes any message box, so none can stall the keystroke handling below.
            AddHandler user.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList().ForEach(Sub(box) box.Close())
            user.Start()
            window.Show()
            Dim grid = CType(window.Controls.Find("dgv", True).Single(), System.Windows.Forms.DataGridView)
            ' The checkbox cell of the row whose DistributionItemId is 204 is made current; Single
            ' requires that row to appear exactly once.
            grid.CurrentCell = grid("IsIncludeInInventoryAudit", grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) CInt(r.Cells("DistributionItemId").Value) = 204).Index)
            ' The user ticks the box with the space bar and presses Enter.
            grid.BeginEdit(True)
            ' Setting the editing value to True ticks the box the way the space bar does, while
            ' the cell stays in edit.
            CType(grid.CurrentCell, System.Windows.Forms.DataGridViewCheckBoxCell).EditingCellFormattedValue = True
            ' Marks the cell dirty without ending the edit, so Enter arrives with the edit still
            ' open.
            grid.NotifyCurrentCellDirty(True)
            ' The protected OnKeyDown is invoked through reflection to deliver Enter to the grid
            ' as a key press would.
            GetType(System.Windows.Forms.DataGridView).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        End Using
        ' The tick must have been committed and saved even though the edit was never ended.
        Assert.Equal("Y", central.ExecuteScalar("SELECT INCLUDEININVENTORYAUDIT FROM FOODDISTRIBUTIONITEM WHERE DISTRIBUTIONITEMID = 204"))
    End Sub

    ''' <summary>An inventory audit's UPC list sorted by description (064 frmInvAud_Items.SortUPC, ClassSorter) when a UPC has
    ''' none: it sorts first and the others follow in order.</summary>
    <Fact>
    Public Sub TheAuditsUpcsSortByDescriptionAlsoWhenOneHasNone()
        Dim upcs As New WIC.FoodInstruments.UPCs
        ' Each UpcCd is the count before its add: "0" for Milk, "1" for the one with no
        ' description, "2" for bread.
        For Each description In {"Milk", Nothing, "bread"}
            upcs.Add(New WIC.FoodInstruments.UPC With {.UpcCd = CStr(upcs.Count), .UpcDescription = description})
        Next
        ' Sorts by the UpcDescription property in ascending order.
        upcs.Sort(New WIC.Windows.Vendor.ClassSorter("UpcDescription", WIC.Windows.Vendor.SortByType.Property, WIC.Windows.Vendor.cSortDirection.Ascending))
        ' The UPC with no description comes first, then bread before Milk. An ordinal compare
        ' would put "Milk" before "bread", since capitals sort earlier, so the sorter must ignore
        ' case.
        Assert.Equal({"1", "2", "0"}, upcs.Cast(Of WIC.FoodInstruments.UPC)().Select(Function(u) u.UpcCd))
    End Sub

    ''' <summary>The contract approval page (064 ctlContractApproval) of a vendor with a fiscal year, in the wizard's Add
    ''' mode, starts the contract today.</summary>
    <Fact>
    Public Sub AContractApprovalAddedForAVendorWithAFiscalYearStartsToday()
        Dim info = CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        ' Gives the vendor a fiscal year covering the whole current year, so today falls inside
        ' it.
        info.Vendor.FiscalYearStartDate = New Date(Today.Year, 1, 1) : info.Vendor.FiscalYearEndDate = New Date(Today.Year, 12, 31)
        Using approval As New WIC.Windows.Vendor.ctlContractApproval With {.WizardMode = WIC.Windows.Common.FormModeTypeEnum.Add}
            ' The private field mVendorInfo is declared on AppWizUserControlBase. Reflection only
            ' finds a private field on its declaring type, so GetField is called on the base
            ' class.
            GetType(WIC.Windows.Vendor.AppWizUserControlBase).GetField("mVendorInfo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(approval, info)
            ' The protected OnSetControlValues is invoked directly, filling the page's controls
            ' with no wizard around it.
            GetType(WIC.Windows.Vendor.ctlContractApproval).GetMethod("OnSetControlValues", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(approval, Nothing)

            ' In Add mode the contract's start date must be today.
            Assert.Equal(Today, CDate(CType(approval.Controls.Find("uccStartDate", True).Single(), Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Value))
        End Using
    End Sub

    ''' <summary>The event log's node settings (064 WicNodeSettings) find a follow-up of a locking type, here an appointment,
    ''' two levels below an event.</summary>
    <Fact>
    Public Sub AnAppointmentBelowAnEventLocksIt()
        Dim sanction As New WIC.Windows.Vendor.WicTreeNode("Sanction", False), visit As New WIC.Windows.Vendor.WicTreeNode("Visit", False)
        Dim appointment As New WIC.Windows.Vendor.WicTreeNode("Appointment", False)
        ' Only the deepest node is given a type, so the search has to reach two levels below the
        ' event.
        appointment.NodeInfo.TypeId = FollowupActivitiesTypeEnum.Appointment
        sanction.Nodes.Add(visit)
        visit.Nodes.Add(appointment)

        ' The array lists the locking types looked for. The event node itself has none, so only
        ' the appointment two levels down can make this true.
        Assert.True(sanction.NodeSettings.HasLockingType(New Integer() {FollowupActivitiesTypeEnum.Appointment}))
    End Sub

    ''' <summary>The Compliance Buy Meeting letter (LetterMailMergeGenerator) to a vendor's two store contacts shows each of them
    ''' the amount of the buy's checks.</summary>
    <Fact>
    Public Sub EachContactsComplianceBuyMeetingLetterShowsTheChecksAmount()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('706', 'Juniper Foods', '3')")
        central.ExecuteNonQuery("INSERT INTO Address (AddressID, Address1, City, StateCd, ZIPCode) VALUES (7061, '6 Elm St', 'Springfield', 'ZZ', '12345')")
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (7061, 'VENDOR', '706', 7061, 'Phys', 'Y')")
        ' Two contacts are linked to vendor 706 as store contacts, so the generator makes one
        ' letter for each.
        For Each contact In {7061, 7062}
            central.ExecuteNonQuery("INSERT INTO Contact (ContactID, FirstName, LastName) VALUES (" & contact & ", 'Jo', 'Juniper')")
            central.ExecuteNonQuery("INSERT INTO ContactCrossRef (ContactCrossRefID, TableName, TableKey, ContactID, ContactType, Active) VALUES (" & contact & ", 'VENDOR', 706, " & contact & ", 'WicContact', 'Y')")
        Next
        Dim infos As New VendorInfos
        infos.Add(CType(Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("706"), GetType(VendorInfo)), VendorInfo))
        Dim definitions As New List(Of WIC.MailMerge.MailMergeReportDefinition)
        Dim blank As String = ""
        Dim day As Date = Today
        Dim generator As New WIC.Windows.Vendor.LetterMailMergeGenerator(infos, definitions, Nothing, Nothing, Nothing, Nothing, Nothing, blank, day, blank)
        generator.chkStoreContact = True
        generator.chkPhysical = True
        ' One returned check of 12.5 with no violations is put into the generator's returned
        ' compliance buy before the letters are made.
        generator.mReturnedComplianceBuy.ReturnedComplianceBuyChecks = New ReturnedComplianceBuyChecks From {New ReturnedComplianceBuyCheck With {.SerialNo = "60000011", .RedeemedAmount = 12.5D, .ReturnedCompCheckViolations = New ReturnedCompCheckViolations}}

        generator.MainLoop(VendorLetterTypeEnum.vltComplianceBuyMeeting)

        Dim letters = definitions(0).DataSource.Cast(Of VendorLetterItem)().ToList()
        ' One letter item for each of the two store contacts.
        Assert.Equal(2, letters.Count)
        ' Each letter shows the checks' amount formatted with a space after the dollar sign and
        ' two decimals: 12.5 becomes "$ 12.50".
        Assert.All(letters, Sub(letter) Assert.Equal("$ 12.50", letter.AmountOfChecks))
    End Sub

End Class
