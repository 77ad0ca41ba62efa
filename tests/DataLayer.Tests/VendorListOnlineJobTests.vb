Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' Jobs of VendorList (040) that the state office does online: through the vendor service's SOAP client as the
''' windows call it, against the central web services stand-in and its database.
''' </summary>
Public Class VendorListOnlineJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>V5: a telephone call logged for a vendor (frmTelephoneCall) is saved as a call and a type 51 event.</summary>
    <Fact>
    Public Sub ATelephoneCallIsLoggedAsAnEventOfTheVendor()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('321', 'Elm Grocery', '3')")
        Dim telephoneCall As New TelephoneCall With {.VendorId = "321", .CallDate = Date.Today, .Comments = "Owner asked about renewal", .Type = "Own"}
        Dim xml As String = Nothing
        Call New Translator().toXML(telephoneCall, xml)

        ServiceInstance.VendorServices().SaveTelephoneCallEvent(Date.Today, "Telephone Call", xml)

        Assert.Equal("Owner asked about renewal", central.ExecuteScalar("SELECT COMMENTS FROM TELEPHONECALL WHERE VENDORID = '321'"))
        Assert.Equal(1L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EVENT WHERE VENDORID = '321' AND TYPE = 51")))
    End Sub

    ''' <summary>V5 a vendor folder's Notes: the Staff Member list of a note holds the active users (no inactive date).</summary>
    <Fact>
    Public Sub ANotesStaffMemberListHoldsTheActiveUsers()
        Using notes As New WIC.Windows.Vendor.ctlNotes()
            Dim staff = CType(GetType(WIC.Windows.Vendor.ctlNotes).GetMethod("LoadUserProfiles", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(notes, Nothing), WIC.Security.UserProfiles)
            Assert.Contains("aide01", staff.Cast(Of WIC.Security.UserProfile)().Select(Function(user) user.UserId))
        End Using
    End Sub

    ''' <summary>V5: Create New Template (frmCreateNewTemplate) offers the mail-merge fields, in the table it lists them from.</summary>
    <Fact>
    Public Sub ANewTemplateOffersTheMailMergeFields()
        Dim fields As DataSet = New VendorServicesAgent().GetMailMergeFields("clinic1", True, True, True)

        Assert.Contains("VendorName", fields.Tables("MailMergeFieldItem").Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("FieldName"))))
    End Sub

    ''' <summary>V12: Manage Geographic Areas (frmGeographicAreaWizard) saves an area added; it is listed again, as Send Form
    ''' Letters lists it.</summary>
    <Fact>
    Public Sub AGeographicAreaAddedIsListedAgain()
        Dim areas As New dsVendorGeographicalAreas()
        areas.CustomAreas.AddCustomAreasRow(areas.CustomAreas.NewCustomAreasRow())
        areas.CustomAreas(0).NAME = "East" : areas.CustomAreas(0).DESCRIPTION = "Eastern counties" : areas.CustomAreas(0).ACTIVE = "Y" : areas.CustomAreas(0).Flag = "I"
        Call New VendorServicesAgent().SaveVendorGeographicalAreas(areas)

        Dim listed = New VendorServicesAgent().GetVendorGeographicalAreas().CustomAreas.Single(Function(area) area.NAME = "East")
        Assert.Equal("Eastern counties", listed.DESCRIPTION)
    End Sub

    ''' <summary>V5: a custom form letter (frmVendorLetterGenerationCustom) is merged from the data of the vendors chosen, a
    ''' column for each field of its template.</summary>
    <Fact>
    Public Sub ACustomLetterIsMergedWithTheVendorsFields()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('381', 'Willow Market', '3801', '3')")
        Call New VendorServicesAgent().CheckMailMergeFields("clinic1", "VendorName,StampNumber", Nothing, True, True, True)

        Dim data As DataSet = New VendorServicesAgent().GetMailMergeData("VendorName,StampNumber", "", "381", "<<USERID>>", "clinic1", Nothing)

        Dim row As DataRow = data.Tables(0).Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"381", "Willow Market", "3801"}, {CStr(row("VendorId")), CStr(row("VendorName")), CStr(row("StampNumber"))})
    End Sub

    ''' <summary>V12: a zone added in Manage Corporate Parent Zones (frmMaintainZone) is saved with the vendor moved into it,
    ''' who is listed in it again.</summary>
    <Fact>
    Public Sub AZoneAddedHoldsTheVendorChosen()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, CORPORATEPARENTID) VALUES ('391', 'Spruce Market', '3', 91)")
        Dim zone As New dsVendorZone()
        zone.VendorZone.ImportRow(New VendorServicesAgent().GetAllVendorsWithZones(91, 0).VendorZone.FindByVendorId("391"))
        With zone.VendorZone(0) : .Description = "Uptown" : .Active = "Y" : .CorporateParentId = "91" : .Flag = "U" : End With

        Call New VendorServicesAgent().SaveVendorZones(zone)

        Dim zoneId As Integer = CInt(New VendorServicesAgent().GetZones(91).Tables(0).Rows(0)("ZoneId"))
        Assert.Equal("Spruce Market", New VendorServicesAgent().GetSelectedVendorWithZone(zoneId).VendorZone.Single().TradeName)
    End Sub

    ''' <summary>V6: an annual training scheduled (frmScheduleGroupTraining) is saved for each vendor chosen.</summary>
    <Fact>
    Public Sub TrainingIsScheduledForEachVendorChosen()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('331', 'Oak Market', '3')")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('332', 'Pine Market', '3')")
        Dim vendors As New VendorTrainingListItems
        vendors.Add(New VendorTrainingListItem With {.VendorId = "331"})
        vendors.Add(New VendorTrainingListItem With {.VendorId = "332"})
        Dim training As New TrainingScheduledItem With {.TrainingType = "1", .EventDate = Date.Today, .Description = "Annual Training Scheduled", .EventType = 40, .ScheduledDate = Date.Today.AddDays(7)}
        Dim vendorsXml As String = Nothing, trainingXml As String = Nothing, specialXml As String = Nothing
        Dim translator As New Translator()
        translator.toXML(vendors, vendorsXml)
        translator.toXML(training, trainingXml)
        translator.toXML(New SpecialTrainingItem(), specialXml)

        ServiceInstance.VendorServices().SaveScheduledTraining(vendorsXml, trainingXml, specialXml, False)

        Assert.Equal(2L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM TRAININGSCHEDULED WHERE VENDORID IN ('331', '332') AND TRAININGTYPE = '1'")))
        Assert.Equal(2L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EVENT WHERE VENDORID IN ('331', '332') AND TYPE = 40")))
    End Sub

    ''' <summary>
    ''' V7: a monitoring visit planned for one of two vendors (frmScheduleMonitoringVisit, a monitor the service lists) is
    ''' shown as that vendor's next visit with its monitor in Manage Monitoring Visits; the other has none.
    ''' </summary>
    <Fact>
    Public Sub AMonitoringVisitIsPlannedForTheVendorChosen()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('341', 'Birch Market', '3')")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('342', 'Cedar Market', '3')")
        Dim agent As New VendorServicesAgent()
        Assert.Equal(WIC.Common.Utilities.VendorGeographicAreaMode.ZipCounty, agent.GetVendorGeographicAreaMode())
        Dim monitor As DataRow = agent.GetVendorMonitoringResources().Tables("MonitorResource").Rows(0)
        Dim visit As New dsMonitoringVisit
        visit.MONITORINGVISITSCHEDULE.AddMONITORINGVISITSCHEDULERow(-1, 0, "341", CDbl(monitor("MonitorResourceId")), Date.Today.AddDays(7), 55, Now)

        Dim saved = agent.SaveScheduledMonitoringVisits(visit, "clinic1")
        Dim vendors = agent.GetVendorsForMonitoring().Vendors

        Dim planned = vendors.Single(Function(v) v.VENDORID = "341")
        Assert.Equal(saved.MONITORINGVISITSCHEDULE(0).SCHEDULEID, planned.SCHEDULEID)
        Assert.Equal(Date.Today.AddDays(7), planned.NextVisit)
        Assert.Equal(CStr(monitor("ResourceName")), planned.NextMonitor)
        Assert.True(vendors.Single(Function(v) v.VENDORID = "342").IsNextVisitNull())
    End Sub

    ''' <summary>V8: a peer group added in Peer Group Pricing (frmPeerGroup) is saved under a key past the shipped ones.</summary>
    <Fact>
    Public Sub APeerGroupAddedIsSavedUnderANewKey()
        Dim xml As String = Nothing
        Call New Translator().toXML(New PeerGroup() With {.Description = "Pharmacies", .PercentOver = "10", .BillingPercent = 5}, xml)
        Dim saved As New PeerGroup
        Call New Translator().fromXML(ServiceInstance.VendorServices().SavePeerGroup(xml), CType(saved, DRALENIA.BPDS.BusinessObject))

        Assert.True(saved.PeerGroupCode > 2)
        Assert.Equal("Pharmacies", mServices.NewCentralHelper().ExecuteScalar("SELECT DESCRIPTION FROM PEERGROUP WHERE PEERGROUP = " & saved.PeerGroupCode))
    End Sub

    ''' <summary>V10: Locate Batch finds a vendor's voucher batches by status (Open, Closed) with the vendor's name.</summary>
    <Fact>
    Public Sub AVoucherBatchIsLocatedByItsStatus()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VOUCHERBATCH (VOUCHERBATCHID, STAMPNUMBER, VENDORID, STATUSCD, DATEOPENED) VALUES (901, '1002', '102', 'O', '2026-12-01 00:00:00.000')")
        central.ExecuteNonQuery("INSERT INTO VOUCHERBATCH (VOUCHERBATCHID, STAMPNUMBER, VENDORID, STATUSCD, DATEOPENED) VALUES (902, '1002', '102', 'C', '2026-11-01 00:00:00.000')")
        Dim found As New VoucherBatchViewItems
        Call New Translator().fromXML(ServiceInstance.VendorServices().SearchForVoucherBatches("102", "", "Closed"), found)

        Assert.Equal(902, found(0).VoucherBatchID)
        Assert.Equal("Main Street Market", found(0).TradeName)
        Assert.Equal(1, found.Count)
    End Sub

    ''' <summary>V10 Add voucher redeemed outside its first and last day to use: the security code dialog (040
    ''' frmVRAuthorize) takes the code the README names and closes with OK.</summary>
    <Fact>
    Public Sub TheShippedVoucherSecurityCodePassesItsDialog()
        Using dialog As New VendorList.frmVRAuthorize
            AddHandler dialog.Shown, Sub() dialog.BeginInvoke(New Action(Sub()
                                                                           dialog.Controls.Find("txtSecurityCode", True)(0).Text = "VRSC"
                                                                           CType(dialog.Controls.Find("btnOK", True)(0), System.Windows.Forms.Button).PerformClick()
                                                                           If dialog.Visible Then dialog.Close()
                                                                       End Sub))
            Assert.Equal(System.Windows.Forms.DialogResult.OK, dialog.ShowDialog())
        End Using
    End Sub

    ''' <summary>V3: the online price survey's page (Price Survey, through 053's client) is the URL the window adds to.</summary>
    <Fact>
    Public Sub ThePriceSurveyPageIsAPlainUrl()
        Assert.Equal("http://localhost/VendorPriceSurvey/", WIC.LocalCache.ServiceInstance.VendorServices().GetCommRequestURL("VPS"))
    End Sub

    ''' <summary>V11: action dates saved from Manage Action Dates are read back, and a changed one is saved over its row.</summary>
    <Fact>
    Public Sub AChangedActionDateIsSavedOverItsRow()
        Dim central = mServices.NewCentralHelper()
        Dim translator As New Translator()
        Dim dates As New ActionDates
        dates.Add(New ActionDate With {.EventFollowupId = 75, .Days = 5})
        dates.Add(New ActionDate With {.EventFollowupId = 24, .Days = 7})
        Dim xml As String = Nothing
        translator.toXML(dates, xml)
        ServiceInstance.VendorServices().SaveActionDates(xml)

        Dim saved As New ActionDates
        translator.fromXML(ServiceInstance.VendorServices().GetActionDates(), saved)
        Dim changed As New ActionDates
        changed.Add(saved.Cast(Of ActionDate)().Single(Function(d) d.EventFollowupId = 75))
        changed(0).Days = 12
        translator.toXML(changed, xml)
        ServiceInstance.VendorServices().SaveActionDates(xml)

        Assert.Equal(12L, CLng(central.ExecuteScalar("SELECT DAYS FROM ACTIONDATES WHERE EVENTFOLLOWUPID = 75")))
        Assert.Equal(2L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM ACTIONDATES")))
    End Sub

    ''' <summary>
    ''' V8: Recalculate (frmPeerGroupPricing) sets a peer group's average price of an item from its vendors' latest price
    ''' lists, and its maximum price 10 percent over it; the empty answer tells the window it is done.
    ''' </summary>
    <Fact>
    Public Sub PeerGroupPricesAreRecalculatedFromTheLatestPriceLists()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, PEERGROUP) VALUES ('351', 'Aspen Market', '3', 1)")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, PEERGROUP) VALUES ('352', 'Maple Market', '3', 1)")
        central.ExecuteNonQuery("INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE, INCLUDEINAVG) VALUES ('351', '2025-01-01', 201, 9.00, 'Y')")
        central.ExecuteNonQuery("INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE, INCLUDEINAVG) VALUES ('351', '2025-06-01', 201, 2.00, 'Y')")
        central.ExecuteNonQuery("INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE, INCLUDEINAVG) VALUES ('352', '2025-06-01', 201, 4.00, 'Y')")
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODITEM (PEERGROUP, DISTRIBUTIONITEMID, AVERAGEPRICE, MAXPRICE) VALUES (1, 201, 0, 0)")

        Dim result As String = ServiceInstance.VendorServices().RecalculateAllPeerPrices()

        Assert.Equal("", result)
        Assert.Equal(3D, CDec(central.ExecuteScalar("SELECT AVERAGEPRICE FROM PEERGROUPFOODITEM WHERE PEERGROUP = 1 AND DISTRIBUTIONITEMID = 201")))
        Assert.Equal(3.3D, CDec(central.ExecuteScalar("SELECT MAXPRICE FROM PEERGROUPFOODITEM WHERE PEERGROUP = 1 AND DISTRIBUTIONITEMID = 201")))
    End Sub

    ''' <summary>V8: an Override Amount typed into Peer Group Average (040 frmPeerGroupAverage) begins the cell's edit, is
    ''' taken and saved by OK.</summary>
    <Fact>
    Public Sub AnOverrideAmountTypedInThePeerGroupAverageIsSaved()
        Using form As New VendorList.frmPeerGroupAverage With {.PeerGroup = New PeerGroup With {.PeerGroupCode = 1, .Description = "Large stores", .PercentOver = "10"}}
            form.Show()
            Dim grid = CType(form.Controls.Find("dgdFoodItem", True).Single(), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("OverridePrice", 0)
            Assert.True(grid.BeginEdit(True))
            grid.EditingControl.Text = "17.50"
            grid.EndEdit()
            CType(form.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick()
        End Using

        Assert.Equal(17.5D, CDec(mServices.NewCentralHelper().ExecuteScalar("SELECT OVERRIDEPRICE FROM PEERGROUPFOODITEM WHERE PEERGROUP = 1 AND DISTRIBUTIONITEMID = 203")))
    End Sub

    ''' <summary>V8: Recalculate Prices in Peer Group Average leaves its grid showing the Small stores' new average and
    ''' maximum of item 203, from Corner Grocery's and Capital Pharmacy's latest price lists (16.49, 15.79).</summary>
    <Fact>
    Public Sub RecalculatedPricesShowInThePeerGroupAverageGrid()
        Using form As New VendorList.frmPeerGroupAverage With {.PeerGroup = New PeerGroup With {.PeerGroupCode = 2, .Description = "Small stores", .PercentOver = "10"}}
            form.Show()
            CType(form.Controls.Find("btnRecalculatePrices", True).Single(), System.Windows.Forms.Button).PerformClick()

            Dim grid = CType(form.Controls.Find("dgdFoodItem", True).Single(), System.Windows.Forms.DataGridView)
            Assert.Equal({16.14D, 17.75D}, {CDec(grid("AveragePrice", 0).Value), CDec(grid("MaxPrice", 0).Value)})
        End Using
    End Sub

    ''' <summary>U5: a violation classification added in the reference utility (frmViolationClassification) is read back to edit.</summary>
    <Fact>
    Public Sub AViolationClassificationAddedIsReadBackToEdit()
        Dim added As New WIC.Utilities.dsViolationClassification
        added.dtViolationClassification.AdddtViolationClassificationRow("B", "Major", 500, 0, 12, 0, 30, 0, 90, "I")

        ServiceInstance.VendorServices().SaveViolationClassification(added.GetXml())

        Dim read As New WIC.Utilities.dsViolationClassification
        read.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetViolationClassification("B")))
        Assert.Equal("Major", read.dtViolationClassification(0).Description)
        Assert.Equal(30S, read.dtViolationClassification(0).SecondOccuranceDisqLength)
    End Sub

    ''' <summary>V9: High Risk Criteria lists the shipped criteria, the total (TOT) that makes a vendor high risk among them.</summary>
    <Fact>
    Public Sub TheHighRiskCriteriaAreListed()
        Dim criteria = New VendorServicesAgent().GetHighRiskCriterias()

        Assert.Contains(criteria.Cast(Of HighRiskCriteria)(), Function(c) c.Tip = "TOT")
    End Sub

    ''' <summary>V9 High Risk Criteria (064 frmHiRisk_Critera): closed with a Description emptied and Yes to saving, the save
    ''' stops on the empty Description and the window stays open with the edit.</summary>
    <Fact>
    Public Sub ACriteriaCloseWhoseSaveStopsKeepsTheWindowAndTheEdit()
        ' The message boxes answered as the user does: Yes to saving, OK to the required-entry message.
        Using user As New System.Windows.Forms.Timer With {.Interval = 200}, criteria As New WIC.Windows.Vendor.frmHiRisk_Critera("") With {.Mode = WIC.Windows.Common.FormModeTypeEnum.Modify}
            AddHandler user.Tick, Sub()
                                      For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToArray()
                                          box.Controls.OfType(Of System.Windows.Forms.Button)().First(Function(b) b.Text.Replace("&", "") = "Yes" OrElse b.Text.Replace("&", "") = "OK").PerformClick()
                                      Next
                                  End Sub
            user.Start()
            criteria.Show()
            Dim grid = CType(criteria.Controls.Find("dgv", True).Single(), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid.Rows(0).Cells("Description")
            grid.BeginEdit(True)
            grid.EditingControl.Text = ""
            grid.EndEdit()

            criteria.Close()

            Assert.True(criteria.Visible)
            Assert.Equal("", Convert.ToString(grid.Rows(0).Cells("Description").Value))
            user.Stop()
        End Using
    End Sub

    ''' <summary>V9 High Risk Criteria > a criterion's details (064 frmHiRisk_CriteriaDetails): a criterion whose value mask
    ''' shows a currency sign before the number keeps its value when its details are opened and OK pressed.</summary>
    <Fact>
    Public Sub ACriterionValueShownAfterACurrencySignIsKeptOnOK()
        Dim criterion As New HighRiskCriteria With {.Tip = "R1", .[Operator] = ">", .Value = 150D, .ValueFormat = "$##0", .Factor = 1D, .SortOrder = 1, .Description = "Redemptions above"}
        Using details As New WIC.Windows.Vendor.frmHiRisk_CriteriaDetails(criterion, 5)
            details.Show()
            CType(details.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick()
        End Using
        Assert.Equal(150D, criterion.Value)
    End Sub

    ''' <summary>
    ''' V12: Maintain Corporate Parents lists each parent with its mailing address (frmCorporateParents reads the table's
    ''' MailingZipCode and the rest by name).
    ''' </summary>
    <Fact>
    Public Sub CorporateParentsAreListedWithTheirMailingAddress()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO CORPORATEPARENT (CORPORATEPARENTID, NAME, TELEPHONE, FEDERALTAXNUMBER) VALUES (71, 'Harbor Foods', '6175550142', '041234567')")
        central.ExecuteNonQuery("INSERT INTO Address (AddressID, Address1, City, StateCd, ZIPCode) VALUES (71, '12 Harbor Street', 'Capital City', 'ZZ', '990011234')")
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (71, 'CorpPrnt', '71', 71, 'Mail', 'Y')")

        Dim parents As New DataTable
        parents.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetCorporateParentsDataTable()))

        Dim parent = parents.Select("CorporateParentID = 71").Single()
        Assert.Equal("990011234", parent("MailingZipCode"))
        Assert.Equal("12 Harbor Street", parent("MailingAddress"))
    End Sub

    ''' <summary>
    ''' V9: High Risk Analysis saves a fiscal year's results (Save Analysis Results: a vendor's value of each criterion) and
    ''' lists the year among those saved.
    ''' </summary>
    <Fact>
    Public Sub AHighRiskAnalysisIsSavedForItsFiscalYear()
        Dim central = mServices.NewCentralHelper()
        Dim results As New dsHighRiskAnalysisResults
        results.AnalysisSummary.AddAnalysisSummaryRow(Date.Today, New Date(2025, 10, 1), New Date(2026, 9, 30), "2031", "N")
        Dim criterion = New VendorServicesAgent().GetHighRiskCriterias().Cast(Of HighRiskCriteria)().First()
        Dim detail = results.HighRiskAnalysisResultsDetails.NewHighRiskAnalysisResultsDetailsRow()
        detail.VendorID = "101" : detail.HighRiskCriteriaID = criterion.HighRiskCriteriaID : detail.Value = 7 : detail.RiskScore = 1
        results.HighRiskAnalysisResultsDetails.Rows.Add(detail)
        Dim xml As New IO.StringWriter()
        results.WriteXml(xml, XmlWriteMode.DiffGram)

        ServiceInstance.VendorServices().SaveHighRiskAnalysisResults(xml.ToString())

        Assert.Equal(7D, CDec(central.ExecuteScalar("SELECT d.Value FROM HighRiskAnalysisResultsDetails d JOIN HighRiskAnalysisResults r ON r.HighRiskAnalysisResultsID = d.HighRiskAnalysisResultsID WHERE r.FiscalYear = '2031' AND r.VendorID = '101'")))
        Assert.Contains("2031", ServiceInstance.VendorServices().GetHighRiskFiscalYears())
    End Sub

    ''' <summary>V9: a High Risk Analysis criterion saved as auto-assigned and not included is stored Y and N (as the
    ''' analysis reads them back).</summary>
    <Fact>
    Public Sub AHighRiskAnalysisKeepsItsCriterionsAutoAssignAndIncludeFlags()
        Dim central = mServices.NewCentralHelper()
        Dim results As New dsHighRiskAnalysisResults
        results.AnalysisSummary.AddAnalysisSummaryRow(Date.Today, New Date(2025, 10, 1), New Date(2026, 9, 30), "2032", "N")
        Dim criterion = New VendorServicesAgent().GetHighRiskCriterias().Cast(Of HighRiskCriteria)().First()
        Dim detail = results.HighRiskAnalysisResultsDetails.NewHighRiskAnalysisResultsDetailsRow()
        detail.VendorID = "101" : detail.HighRiskCriteriaID = criterion.HighRiskCriteriaID : detail.Value = 7 : detail.RiskScore = 1
        detail.AutoAssign = CStr(True) : detail.Include = CStr(False)
        results.HighRiskAnalysisResultsDetails.Rows.Add(detail)
        Dim xml As New IO.StringWriter()
        results.WriteXml(xml, XmlWriteMode.DiffGram)

        ServiceInstance.VendorServices().SaveHighRiskAnalysisResults(xml.ToString())

        Assert.Equal("Y N", central.ExecuteScalar("SELECT d.AutoAssign || ' ' || d.Include FROM HighRiskAnalysisResultsDetails d JOIN HighRiskAnalysisResults r ON r.HighRiskAnalysisResultsID = d.HighRiskAnalysisResultsID WHERE r.FiscalYear = '2032' AND r.VendorID = '101'"))
    End Sub

    ''' <summary>
    ''' V9: a compliance buy participant added in Compliance Participants is saved with a WIC id of its own and listed with
    ''' the household the buy takes; Compliance Buy Benefits' items carry the food item of their purchase size.
    ''' </summary>
    <Fact>
    Public Sub AComplianceBuyParticipantIsSavedAndListed()
        Dim participants As DataTable = ServiceInstance.VendorServices().GetComplianceBuyParticipants()
        participants.Rows.Add(DBNull.Value, "Jane", "Q", "Buyer")

        ServiceInstance.VendorServices().SaveComplianceBuyParticipants(participants.GetChanges())

        Dim saved = ServiceInstance.VendorServices().GetComplianceBuyParticipants().Select("LastName = 'Buyer'").Single()
        Assert.Equal("Jane Buyer", saved("Name"))
        Assert.NotEqual("", CStr(saved("StateWicId")))
        Assert.True(IsDBNull(saved("HOUSEHOLDID")))
        Assert.Equal(102, CInt(ServiceInstance.FoodInstrumentServices().GetActiveFoodDistributionItems().Select("DISTRIBUTIONITEMID = 202")(0)("FOODITEMID")))
    End Sub

    ''' <summary>
    ''' V11: Manage Event/Follow-up Groupings copies a grouped type's id and description by position (the first two
    ''' columns), so a sub-tab's types come with EXTERNALID first.
    ''' </summary>
    <Fact>
    Public Sub ASubTabsGroupedTypesComeWithTheirIdFirst()
        Dim grouped As DataTable = New VendorServicesAgent().GetSubTabEventsFollowups(2).Tables("EventsFollowups")

        Assert.Equal("EXTERNALID", grouped.Columns(0).ColumnName.ToUpperInvariant())
        Assert.Equal("DESCRIPTION", grouped.Columns(1).ColumnName.ToUpperInvariant())
    End Sub

    ''' <summary>
    ''' V10: EBT Redemption Data lists the redemptions of the vendor chosen (the import's zero-padded retailer number) in
    ''' the dates, summed per vendor as Claimed vs Paid asks, in dollars and cents.
    ''' </summary>
    <Fact>
    Public Sub RedemptionsOfTheVendorChosenAreSummedClaimedVsPaid()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('361', 'Ash Grocery', '3')")
        For Each row In {"9101, '0000361', 4.59, 4.59", "9102, '0000361', 3.29, 3.10", "9103, '0000362', 9.18, 9.18"}
            central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTITEMREDEEMED (REDEEMEDITEMID, VENDORID, CLAIMAMOUNT, PAIDAMOUNT, TRANSACTIONCODE, BusinessDay) VALUES (" & row & ", '305', '2026-12-01')")
        Next
        Dim columns As New List(Of WIC.Common.Utilities.EBTQueryColumns) From {WIC.Common.Utilities.EBTQueryColumns.TradeName,
            WIC.Common.Utilities.EBTQueryColumns.SumPaidAmount, WIC.Common.Utilities.EBTQueryColumns.SumClaimedAmount, WIC.Common.Utilities.EBTQueryColumns.DiffClaimedPaid}
        Dim names As New List(Of String) From {"Vendor name", "Sum Paid Amount", "Sum Claimed Amount", "Diff Claimed Paid"}

        Dim xml As String = ServiceInstance.VendorServices().GetRedemptionData(WIC.Common.Utilities.FromObjectToXML(names), WIC.Common.Utilities.FromObjectToXML(columns),
            #11/15/2026#, #12/15/2026#, "361", WIC.Common.Utilities.PurchaseType.AllPurchases, "", "", "--", "---", "", True)

        Dim found As New DataSet()
        found.ReadXml(New IO.StringReader(xml))
        Dim sums As DataRow = found.Tables(0).Rows.Cast(Of DataRow)().Single()
        Assert.Equal("Ash Grocery", sums("Vendor name"))
        Assert.Equal(7.69D, CDec(sums("Sum Paid Amount")))
        Assert.Equal(0.19D, CDec(sums("Diff Claimed Paid")))
    End Sub

    ''' <summary>
    ''' V10: Send EBT Vendor File writes the vendor file for the EBT processor through the batch files' export: an
    ''' enrolled vendor to keep ('01') and a terminated one to take out ('02', deactivated at its status change).
    ''' </summary>
    <Fact>
    Public Sub TheVendorFileSentNamesEachAuthorizedVendorWithItsAction()
        Dim central = mServices.NewCentralHelper()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "wic-ebt-send-" & Guid.NewGuid().ToString("N"))
        central.ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & folder & "' WHERE NAME = 'FileSendPath'")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, LASTSTATUSCHANGEDATE) VALUES ('371', 'Yew Market', '4', '2026-11-30')")

        ServiceInstance.VendorServices().TransmitEBTVendorFile()

        Dim lines As String() = IO.File.ReadAllLines(IO.Path.Combine(folder, "WICVENDOR"))
        Assert.StartsWith("HDVENDOR", lines(0))
        Assert.Contains(lines, Function(l) l.StartsWith("DT010000101Corner Grocery"))
        Assert.Contains(lines, Function(l) l.StartsWith("DT020000371Yew Market") AndAlso l.Contains("20261130"))
    End Sub

    ''' <summary>
    ''' V11: a retail item typed into the new row of Manage Retail Items (frmManageRetailItems) is active at once, as
    ''' the window gives a new item.
    ''' </summary>
    <Fact>
    Public Sub ARetailItemTypedIntoTheNewRowIsActiveAtOnce()
        Using form As New WIC.Windows.Vendor.frmManageRetailItems()
            form.Show()
            Dim grid As System.Windows.Forms.DataGridView = CType(form.GetType().GetProperty("dgvRetailItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("colDescription", grid.NewRowIndex)
            grid.CurrentCell.Value = "Whole milk"
            grid.CurrentCell = grid("colDescription", 0)

            Dim added As DataRow = CType(grid.DataSource, DataView).Table.Select("Description = 'Whole milk'").Single()
            Assert.Equal("Y", added("Active"))
        End Using
    End Sub

    ''' <summary>V13: Capture Vendor Manager Signature (frmCaptureVendorManagerSignature) finds no signature of a staff
    ''' member who has none, and the one saved once captured.</summary>
    <Fact>
    Public Sub AManagersSignatureIsNoneUntilOneIsSaved()
        Dim agent As New VendorServicesAgent()
        Assert.Null(agent.GetUserSignature("manager7"))

        Using ink As New System.Drawing.Bitmap(40, 10)
            agent.SaveUserSignature(New UserSignature With {.UserId = "manager7", .CreateUserId = "manager7", .SignatureImage = ink})
        End Using

        Dim saved As UserSignature = agent.GetUserSignature("manager7")
        Assert.Equal(New System.Drawing.Size(40, 10), saved.SignatureImage.Size)
    End Sub

    ''' <summary>V12 Compliance Buy Benefits (064 frmComplianceBuyManagement), benefits starting on the first day of the month: a
    ''' first date to use in February with one month ends on February's last day.</summary>
    <Fact>
    Public Sub AFebruaryComplianceBuyBenefitEndsOnFebruarysLastDay()
        Using form As New WIC.Windows.Vendor.frmComplianceBuyManagement()
            CObj(form.Controls.Find("uccFDTU", True).Single()).Value = #2/10/2027#
            CType(form.Controls.Find("rb1Month", True).Single(), System.Windows.Forms.RadioButton).Checked = True

            Assert.Equal("02/28/2027", form.Controls.Find("lblLDTU", True).Single().Text)
        End Using
    End Sub

    ''' <summary>V8: a peer group's assessment options (frmPeerGroupAssessmentOptions) are saved for it alone: the eight
    ''' selection variables are offered to both peer groups, the sales volume range saved for Small stores only.</summary>
    <Fact>
    Public Sub APeerGroupsAssessmentOptionsAreSavedForItAlone()
        Dim agent As New VendorServicesAgent()
        Dim small As dsPeerGroupOptions = agent.GetPeerGroupAssessmentOptions(2)
        Dim row = small.PeerGroupVariableValue.NewPeerGroupVariableValueRow()
        row.PeerGroup = 2 : row.VariableID = small.PeerGroupVariable(0).VariableID : row.Include = "Y" : row.Priority = 1 : row.MinimumValue = 1000 : row.MaximumValue = 50000
        small.PeerGroupVariableValue.AddPeerGroupVariableValueRow(row)

        agent.SavePeerGroupAssessmentOptions(small)

        Assert.Equal(50000D, agent.GetPeerGroupAssessmentOptions(2).PeerGroupVariableValue.Single().MaximumValue)
        Dim large As dsPeerGroupOptions = agent.GetPeerGroupAssessmentOptions(1)
        Assert.Equal(8, large.PeerGroupVariable.Count)
        Assert.Empty(large.PeerGroupVariableValue)
    End Sub

    ''' <summary>V8: Scanners checked in a peer group's assessment options (frmPeerGroupAssessmentOptions) with neither
    ''' answer chosen defaults to No (it chose Yes).</summary>
    <Fact>
    Public Sub ScannersCheckedWithNoAnswerDefaultsToNo()
        Using form As New WIC.Windows.Vendor.frmPeerGroupAssessmentOptions With {.PeerGroup = 1, .PeerGroupName = "Large stores"}
            form.Show()
            CType(form.Controls.Find("chkScanners", True).Single(), System.Windows.Forms.CheckBox).Checked = True

            Assert.True(CType(form.Controls.Find("radScannerNo", True).Single(), System.Windows.Forms.RadioButton).Checked)
        End Using
    End Sub

    ''' <summary>V8: Manage UPC MAR (frmMARManagement) saves new calculation settings over the defaults, which stay to reset to.</summary>
    <Fact>
    Public Sub NewMarSettingsAreSavedOverTheDefaults()
        Dim settings As New EBTMARVariables(New dsEBTMARVariables())
        settings.DataSet.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetEBTMARVariables()))
        settings.AddEBTMARVariableRow(14, 60, 5, 2.0, settings.MarVariables(False).LastMARCalculation, 0.15)
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(settings.DataSet, xml, "", "")

        ServiceInstance.VendorServices().SaveEBTMARVariables(xml)

        settings = New EBTMARVariables(New dsEBTMARVariables())
        settings.DataSet.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetEBTMARVariables()))
        Assert.Equal({14, 30}, {settings.MarVariables(False).DaysBetweenRecalculations, settings.MarVariables(True).DaysBetweenRecalculations})
    End Sub

    ''' <summary>V8: Recalculate (frmMARManagement) works out a peer group's UPC MAR from the claims redeemed in the days
    ''' evaluated: their average plus two standard deviations (the defaults: 5 claims at least).</summary>
    <Fact>
    Public Sub RecalculateSetsTheMarOfAUpcFromItsClaims()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, PEERGROUP) VALUES ('401', 'Aspen Market', '3', 1)")
        central.ExecuteNonQuery("INSERT INTO EBTAUTHORIZEDUPC (UPCCD, STATECD, QUANTITY, ALLOWABLE, STARTDATE, ENDDATE, FOODCATEGORYCD, FOODSUBCATEGORYCD) VALUES ('000000004011', 'ST', 1, 'Y', '2020-01-01', '2099-01-01', '05', '001')")
        Dim claims() As Decimal = {2D, 3D, 4D, 3D, 3D}
        For k = 0 To claims.Length - 1
            central.ExecuteNonQuery(String.Format("INSERT INTO FOODINSTRUMENTITEMREDEEMED (REDEEMEDITEMID, FOODINSTRUMENTID, DISTRIBUTIONITEMID, REDEEMEDQUANTITY, UPCCD, UPCPACKAGESIZEUNITS, CARDNUMBER, PURCHASEDATE, PAIDAMOUNT, CLAIMAMOUNT, TRANSACTIONCODE, VENDORID, FOODCATEGORYCD, FOODSUBCATEGORYCD) VALUES ({0}, {0}, 1, 1, '000000004011', 1, '600000000000000{1}', '{2:yyyy-MM-dd}', {3}, {3}, '305', '0000401', '05', '001')", 94010 + k, k, Date.Today.AddDays(-3 - k), claims(k)))
        Next

        ServiceInstance.VendorServices().CalculateEBTMAR(True)

        Assert.Equal(4.41D, CDec(central.ExecuteScalar("SELECT MARUPC FROM EBTMAR WHERE PEERGROUP = 1 AND UPCCD = '4011'")))
    End Sub

    ''' <summary>
    ''' V8: Override MAR Prices lists a peer group's UPC with its calculation method's name, and a MAR saved for it waiting
    ''' at 1/1/2099 (as a recalculation beyond the tolerance leaves it) is listed for approval and, approved, comes into force.
    ''' </summary>
    <Fact>
    Public Sub AnOverriddenMarWaitingForApprovalComesIntoForceWhenApproved()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO EBTAUTHORIZEDUPC (UPCCD, STATECD, QUANTITY, ALLOWABLE, STARTDATE, ENDDATE, FOODCATEGORYCD, FOODSUBCATEGORYCD, MARCALCMETHOD) VALUES ('000000007701', 'ST', 1, 'Y', '2020-01-01', '2099-01-01', '01', '001', '2')")
        Dim override As New dsEBTMAROverride()
        override.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().LoadMAROverride("1", False)))
        Assert.Equal("Product only", override.MAROverride.FindByPeerGroupUPC(1, 7701).CalculationMethod)

        Dim mar As New EBTMAR(New dsEBTMAR())
        mar.AddNewEBTMARRow(1, 7701, "01", "001", #1/1/2099#, 5.5D, 0D, Now, "2")
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(mar.DataSet, xml, "", "")
        ServiceInstance.VendorServices().SaveNewMARs(xml, True)
        Dim approvals As New dsEBTMARApproval()
        approvals.ReadXml(New IO.StringReader(ServiceInstance.VendorServices().GetMARApprovals()))
        Dim pending = approvals.MARApproval.Single(Function(r) r.UPCCD = "7701")
        Assert.Equal(5.5D, pending.NewMAR)
        pending.Approved = "Approve"
        xml = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(approvals, xml, "", "")
        ServiceInstance.VendorServices().SaveMARApprovals(xml)

        Assert.Equal(5.5D, CDec(central.ExecuteScalar("SELECT MARUPC FROM EBTMAR WHERE PEERGROUP = 1 AND UPCCD = '7701' AND ACTIVEDATE <= GETDATE()")))
    End Sub

    ''' <summary>V13: Manage Web Access opened with no vendor listed (a new online applicant) takes the next applicant id,
    ''' the first one where there is none yet.</summary>
    <Fact>
    Public Sub ANewOnlineApplicantTakesTheNextApplicantId()
        Assert.Matches("^P[0-9]{5}$", ServiceInstance.VendorServices().GetNextPVendorID())
    End Sub

    ''' <summary>
    ''' V9: a compliance buy's benefit returned (VendorFolder's Compliance Buy Returned) is found by its number as a
    ''' compliance buy's and no educational buy's, and its results are recorded against the vendor.
    ''' </summary>
    <Fact>
    Public Sub AReturnedComplianceBuyBenefitIsRecordedAgainstTheVendor()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, COMPLIANCEBUY, FIRSTUSEDATE) VALUES (9901, '00000009', 'Y', '2026-12-01')")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, DELIVERYSYSTEMTYPE, SERIALNO) VALUES (9901, 9901, '0', 'C', '10009901')")
        central.ExecuteNonQuery("INSERT INTO COMPLIANCEBUYFI (COMPLIANCEBUYFIID, COMPLIANCEBUYID, FoodInstrumentId, PROGRAMCODE, DeliverySystemType, SerialNo) VALUES (9901, 9901, 9901, '0', 'C', '10009901')")
        Dim returned As New ReturnedComplianceBuyChecks()
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetReturnedComplianceBuyChecksBySerialNo(10009901), CType(returned, DRALENIA.BPDS.BusinessObjectCollection))
        Assert.Equal("9901,N", ServiceInstance.VendorServices().GetComplainceBuyFI(10009901))
        Assert.Equal(0, returned.Count)

        Dim buy As New ReturnedComplianceBuy With {.VendorId = "101", .UpdateRecordCode = "N", .Violations = New Violations, .ReturnedComplianceBuyChecks = New ReturnedComplianceBuyChecks}
        buy.ReturnedComplianceBuyChecks.Add(New ReturnedComplianceBuyCheck With {.VendorId = "101", .SerialNo = "10009901", .ProgramCode = "0", .DeliverySystemType = "C", .ReturnedStatusCode = "1", .UsedDate = #12/10/2026#, .BankDate = #12/12/2026#, .RedeemedAmount = 12.5D, .FromOutsideOfSystem = "N", .InvestigatorId = 1})
        Dim xml As String = Nothing
        Call New Translator().toXML(buy, xml)
        ServiceInstance.VendorServices().SaveReturnedComplianceBuy(#12/15/2026#, 0, False, 0, 0, xml, False)

        Assert.Equal(9901, CInt(central.ExecuteScalar("SELECT FOODINSTRUMENTID FROM RETURNEDCOMPLIANCEBUYFI WHERE SERIALNO = '10009901' AND VENDORID = '101'")))
    End Sub

    ''' <summary>V12: the first corporate parent added (frmCorporateParent) is saved under a key past the shipped one.</summary>
    <Fact>
    Public Sub TheFirstCorporateParentAddedIsSavedUnderANewKey()
        Dim xml As String = WIC.Common.Utilities.FromObjectToXML(New CorporateParent With {.Name = "Fresh Foods Group", .Telephone = "5555550300", .FederalTaxNumber = "990000002"})
        Dim saved = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().SaveCorporateParent(xml), GetType(CorporateParent)), CorporateParent)

        Assert.True(saved.CorporateParentId > 1)
        Assert.Equal("Fresh Foods Group", mServices.NewCentralHelper().ExecuteScalar("SELECT NAME FROM CORPORATEPARENT WHERE CORPORATEPARENTID = " & saved.CorporateParentId))
    End Sub

    ''' <summary>V12: an authorized agent and a mailing address with a second line, added to the shipped corporate parent, are
    ''' saved with it and there when it is opened again.</summary>
    <Fact>
    Public Sub AnAgentAndAMailingAddressAddedToACorporateParentAreSavedWithIt()
        Dim parent = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetCorporateParent(1), GetType(CorporateParent)), CorporateParent)
        parent.AddOrUpdateAContact(0, "CorpPrnt", "1", "AuthAgent", 0, "", "", "Ann", "", "Lee", "")
        Dim address = parent.GetMailingAddress()
        address.TableName = "CorpPrnt" : address.TableKey = "1" : address.AddressType = "Mail"
        address.Address1 = "1 Market Square" : address.Address2 = "Suite 5" : address.City = "Capital City" : address.StateCd = "ZZ" : address.ZIPCode = "990011234"
        parent.AddOrUpdateAnAddress(address)
        ServiceInstance.VendorServices().SaveCorporateParent(WIC.Common.Utilities.FromObjectToXML(parent))

        Dim opened = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetCorporateParent(1), GetType(CorporateParent)), CorporateParent)
        Assert.Equal("Lee", Assert.Single(opened.GetContacts("AuthAgent")).LastName)
        Assert.Equal(("1 Market Square", "Suite 5"), (opened.GetMailingAddress().Address1, opened.GetMailingAddress().Address2))
    End Sub

    ''' <summary>V12: a corporate parent with a mailing and a bank address opened for edit (frmCorporateParent) offers a
    ''' physical row in its address grid, to enter that address from.</summary>
    <Fact>
    Public Sub ACorporateParentWithMailingAndBankAddressesOffersAPhysicalRow()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim parent = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().SaveCorporateParent(WIC.Common.Utilities.FromObjectToXML(New CorporateParent With {.Name = "Birch Foods Group", .Telephone = "5555550400", .FederalTaxNumber = "990000004"})), GetType(CorporateParent)), CorporateParent)
        For Each type In {"Mail", "Bank"}
            Dim address = parent.AddressesAndContacts.Addresses.NewAddressesRow()
            address.AddressCrossRefID = -1 - parent.AddressesAndContacts.Addresses.Count
            address.TableName = "CorpPrnt" : address.TableKey = CStr(parent.CorporateParentId) : address.AddressType = type
            address.Address1 = "2 Birch Lane" : address.City = "Capital City" : address.StateCd = "ZZ" : address.ZIPCode = "990011234"
            parent.AddressesAndContacts.Addresses.AddAddressesRow(address)
        Next
        ServiceInstance.VendorServices().SaveCorporateParent(WIC.Common.Utilities.FromObjectToXML(parent))
        Dim opened = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetCorporateParent(parent.CorporateParentId), GetType(CorporateParent)), CorporateParent)
        opened.AddressesAndContacts = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.SystemServices().GetAddressesAndContactsDataSet("CorpPrnt", CStr(parent.CorporateParentId)), opened.AddressesAndContacts.GetType()), WIC.Utilities.dsAddressesAndContacts)
        Dim types As String() = Nothing
        Using window As New WIC.Windows.Vendor.frmCorporateParent With {.CorporateParent = opened}, user As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler user.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList().ForEach(Sub(f) f.Close())
            user.Start()
            window.ProgramMode = WIC.Windows.Common.FormModeTypeEnum.EditExisting
            window.Show()
            Dim grid = CType(window.Controls.Find("dgvAddresses", True).Single(), System.Windows.Forms.DataGridView)
            types = grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(row) CStr(row.Cells("colAddressType").Value).ToUpper()).ToArray()
        End Using

        Assert.Equal({"BANK", "MAIL", "PHYS"}, types.OrderBy(Function(type) type))
    End Sub

    ''' <summary>V8: Reassess Peer Groups (frmPeerGroupReassessment) suggests for a vendor the peer group whose assessment range
    ''' its sales fall in, and OK moves it there.</summary>
    <Fact>
    Public Sub ReassessingMovesAVendorToThePeerGroupOfItsSalesRange()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO PEERGROUP (PEERGROUP, DESCRIPTION, PERCENTOVER, BILLINGPERCENT) VALUES (7, 'Superstores', '10', 100)")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, PEERGROUP, ANNUALFOODSALES) VALUES ('471', 'Maple Superstore', '3', 2, 2500000)")
        Dim agent As New VendorServicesAgent()
        Dim options As dsPeerGroupOptions = agent.GetPeerGroupAssessmentOptions(7)
        Dim row = options.PeerGroupVariableValue.NewPeerGroupVariableValueRow()
        row.PeerGroup = 7 : row.VariableID = 1 : row.Include = "Y" : row.Priority = 1 : row.MinimumValue = 2000000 : row.MaximumValue = 3000000
        options.PeerGroupVariableValue.AddPeerGroupVariableValueRow(row)
        agent.SavePeerGroupAssessmentOptions(options)

        Dim reassessment As dsPeerGroupReassessment = agent.ReassessPeerGroups()
        Assert.Equal("7", CStr(reassessment.Reassessments.Select("VendorID = '471'").Single()("SuggestedID")))
        agent.SavePeerGroupReassessments(Date.Today, reassessment)

        Assert.Equal(7, CInt(central.ExecuteScalar("SELECT PEERGROUP FROM VENDOR WHERE VENDORID = '471'")))
    End Sub

    ''' <summary>V5 VF2: a document uploaded (frmDocument, from the list's Attach Document or a Document event) is saved with its
    ''' event, and View Document (ctlDocumentScanning) reads its image back.</summary>
    <Fact>
    Public Sub ADocumentUploadedIsSavedWithItsEventAndOpensAgain()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('461', 'Hazel Market', '3')")
        Dim document As New VendorEvent With {.VendorId = "461", .Type = 57, .Description = "Document", .UserId = "clinic1", .StartDate = Date.Today, .ActionDate = Date.Today}
        Dim image As New VendorImage With {.VendorId = "461", .Contents = New Byte() {255, 216, 255, 224, 1, 2}, .DocFileExtension = ".jpg", .AddedDate = Now, .DocumentImageTypeCd = "2", .Comments = "Store licence"}
        Dim agent As New VendorServicesAgent()

        Dim saved As VendorImage = agent.SaveVendorImageAndOccurence(document, Nothing, image, "clinic1")

        Assert.Equal(57, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT TYPE FROM EVENT WHERE EVENTID = " & saved.OccurenceId & " AND VENDORID = '461'")))
        Dim listed As VendorImage = agent.GetVendorImages("461", Nothing).Cast(Of VendorImage)().Single()
        Assert.Equal(New Byte() {255, 216, 255, 224, 1, 2}, agent.GetVendorImage("461", listed.AddedDate).Contents)
    End Sub

    ''' <summary>VF2 Documents tab (064 ctlDocumentScanning): after a document is added the row selected is the new one,
    ''' the newest listed, though an older document is listed below it.</summary>
    <Fact>
    Public Sub TheDocumentJustAddedIsTheRowSelected()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('462', 'Aspen Market', '3')")
        Dim agent As New VendorServicesAgent()
        For Each added In {#11/2/2026 10:00:00 AM#, Now}
            Dim document As New VendorEvent With {.VendorId = "462", .Type = 57, .Description = "Document", .UserId = "clinic1", .StartDate = added.Date, .ActionDate = added.Date}
            agent.SaveVendorImageAndOccurence(document, Nothing, New VendorImage With {.VendorId = "462", .Contents = New Byte() {1}, .DocFileExtension = ".jpg", .AddedDate = added, .DocumentImageTypeCd = "2", .Comments = "Licence"}, "clinic1")
        Next

        Using form As New System.Windows.Forms.Form, documents As New WIC.Windows.Vendor.ctlDocumentScanning With {.VendorId = "462", .OccurenceTypeID = 57}
            form.Controls.Add(documents)
            form.Show()
            documents.Occurence = New VendorEvent With {.ActionDate = Date.Today}
            documents.ReselectRow()

            Dim grid = CType(documents.Controls.Find("dgScannedDocuments", True).Single(), System.Windows.Forms.DataGrid)
            Assert.Equal(2, grid.BindingContext(grid.DataSource, grid.DataMember).Count)
            Assert.True(grid.IsSelected(0))
            Assert.False(grid.IsSelected(1))
        End Using
    End Sub

    ''' <summary>V5: Manage Communication Templates (frmEditCommunicationTemplate) saves a template's changed subject; the
    ''' template is read back with it.</summary>
    <Fact>
    Public Sub ACommunicationTemplatesChangedSubjectIsReadBack()
        Dim agent = Instance.SystemServicesAgent
        Dim template = agent.GetCommunicationData(CInt(agent.GetCurrentCommunicationTemplates("Vendor").Tables(0).Rows(0)("CommunicationTemplateID")))
        template.Subject = "Renewal reminder"

        Dim saved As String = ServiceInstance.SystemServices.SaveCommunicationData(WIC.Common.Utilities.FromObjectToXML(template))

        Assert.Equal(template.CommunicationTemplateID & "-" & template.CommunicationSenderID, WIC.Common.Utilities.FromXMLToObject(saved, GetType(String)))
        Assert.Equal("Renewal reminder", agent.GetCommunicationData(template.CommunicationTemplateID).Subject)
    End Sub

    ''' <summary>VF Event Log, Add Event > SNAP Action (064 frmSnap): the action is saved online with its event, and the event
    ''' comes back with the id that the Event Log lists it by and the action is saved under.</summary>
    <Fact>
    Public Sub ASnapActionSavedOnlineGivesBackItsEvent()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('481', 'Linden Market', '3')")
        Dim snapEvent As New VendorEvent With {.VendorId = "481", .Type = 59, .Description = "SNAP Action", .UserId = "clinic1", .StartDate = Date.Today}
        Dim snap As New VendorEventSNAP With {.VendorId = "481", .SNAPActionId = "2", .ActionDate = Date.Today, .EffectiveDate = Date.Today, .EffectiveEndDate = Date.Today, .AmountCollected = 100D, .Note = "Fine paid"}

        Call New VendorServicesAgent().SaveVendorEventSNAP(snapEvent, snap)

        Assert.Equal("Fine paid", mServices.NewCentralHelper().ExecuteScalar("SELECT NOTE FROM VENDORSNAP WHERE VENDORSNAPID = " & snapEvent.EventId & " AND VENDORID = '481'"))
    End Sub

    ''' <summary>Manage Authorization Steps (064 frmVendorCertificationSteps): Delete on two steps of four, each question
    ''' answered Yes, then OK: those two leave the table, and only they.</summary>
    <Fact>
    Public Sub TwoAuthorizationStepsDeletedLeaveTheTableAndOnlyThey()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VendorCertificationSteps (StepID, Active, EventTypeID, IsFollowup, Priority, Description) VALUES (91, 'Y', 1, 'N', 1, 'Store visit'), (92, 'Y', 1, 'N', 2, 'Price list'), (93, 'Y', 1, 'N', 3, 'Training'), (94, 'Y', 1, 'N', 4, 'Contract signed')")
        Dim shown As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                        shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                        box.DialogResult = System.Windows.Forms.DialogResult.Yes
                                    Next
                                End Sub
        answer.Start()
        ' A staff member allowed the list's writes and deletes, as clinic1 is at the state office.
        Dim staff = WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        WIC.Shared.Security.ApplicationManager.CurrentStaffMember = CType(Activator.CreateInstance(GetType(InfantEditJobTests).GetNestedType("AllowedStaffMember", Reflection.BindingFlags.NonPublic), True), WIC.Security.IStaffMember)
        Using form As New WIC.Windows.Vendor.frmVendorCertificationSteps()
            form.Show()
            Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim grid = CType(form.GetType().GetProperty("dgvActivities", flags).GetValue(form), System.Windows.Forms.DataGridView)
            For Each description As String In {"Training", "Store visit"}
                Dim row = grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().First(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(2).Value) = description)
                grid.CurrentCell = grid("colDelete", row.Index)
                form.GetType().GetMethod("dgActivities_CellContentClick", flags).Invoke(form, New Object() {grid, New System.Windows.Forms.DataGridViewCellEventArgs(grid.Columns("colDelete").Index, row.Index)})
            Next
            form.GetType().GetMethod("btnOK_Click", flags).Invoke(form, New Object() {Nothing, EventArgs.Empty})
        End Using
        answer.Stop()
        WIC.Shared.Security.ApplicationManager.CurrentStaffMember = staff

        Assert.Equal(Enumerable.Repeat("Are you sure you want to delete the selected Authorization Step?", 2), shown)
        Dim left = mServices.NewCentralHelper().ExecuteDataSet("SELECT StepID FROM VendorCertificationSteps ORDER BY StepID").Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0)))
        Assert.Equal({92, 94}, left)
    End Sub

    ''' <summary>Manage Corporate Parents > owner Add (064 frmEditCorporateOwner): a nine-digit SSN typed in its masked box
    ''' passes the check, eight digits are still refused as not valid.</summary>
    <Fact>
    Public Sub AnOwnersNineDigitSsnPassesItsCheckAndEightDigitsDoNot()
        Dim refused As New List(Of Boolean)
        For Each typed As String In {"900440044", "90044004"}
            Using form As New WIC.Windows.Vendor.frmEditCorporateOwner()
                Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                Dim ssn = CType(form.GetType().GetProperty("umeSSN", flags).GetValue(form), Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit)
                ssn.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw   ' as the window's Load sets it
                ssn.Text = typed
                Try
                    form.GetType().GetMethod("Verify", flags).Invoke(form, Nothing)
                    refused.Add(False)
                Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is FormVerificationException
                    refused.Add(CType(ex.InnerException, FormVerificationException).BrokenRules.Cast(Of DRALENIA.BPDS.Rule)().Any(Function(r) r.Message.Contains("Social Security Number")))
                End Try
            End Using
        Next

        Assert.Equal({False, True}, refused)
    End Sub

    ''' <summary>Manage Corporate Parents > owner Add (064 frmEditCorporateOwner): OK with Percent Owned empty stops on its
    ''' message; a click on Percent Owned then gives it the focus, so the percent typed goes in (it went nowhere).</summary>
    <Fact>
    Public Sub PercentOwnedClickedAfterOksMessageTakesTheFocus()
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                        box.DialogResult = System.Windows.Forms.DialogResult.OK
                                    Next
                                End Sub
        answer.Start()
        Using form As New WIC.Windows.Vendor.frmEditCorporateOwner()
            form.Show()
            Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim click = Sub(c As System.Windows.Forms.Control)
                            For Each msg As Integer In {&H201, &H202}
                                Dim m = System.Windows.Forms.Message.Create(c.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), New IntPtr((5 << 16) Or 5))
                                c.GetType().GetMethod("WndProc", flags).Invoke(c, New Object() {m})
                                System.Windows.Forms.Application.DoEvents()
                            Next
                        End Sub
            Dim percent = CType(form.GetType().GetProperty("umePercentOwned", flags).GetValue(form), System.Windows.Forms.Control)
            click(percent)
            click(CType(form.GetType().GetProperty("btnOK", flags).GetValue(form), System.Windows.Forms.Control))
            click(percent)
            Assert.True(percent.Focused)
        End Using
        answer.Stop()
    End Sub

    ''' <summary>Manage Geographic Areas > Custom Defined Areas (040 ctlGeographicAreaWizardStep1): a blank row added to the
    ''' grid (flagged I, as Mono adds one on a click in the grid), Delete, Yes: the row leaves the areas, and the grid.</summary>
    <Fact>
    Public Sub ABlankAreaRowDeletedLeavesTheAreas()
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                        box.DialogResult = System.Windows.Forms.DialogResult.Yes
                                    Next
                                End Sub
        answer.Start()
        Using wizard As New VendorList.frmGeographicAreaWizard(Nothing)
            wizard.Show()
            Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim stepOne = CType(wizard.GetType().GetField("mStep1Control", flags).GetValue(wizard), VendorList.ctlGeographicAreaWizardStep1)
            CType(stepOne.Controls.Find("radCustom", True).Single(), System.Windows.Forms.RadioButton).Checked = True
            Dim areas = stepOne.DSVendorGeographicalAreas.CustomAreas
            Dim blank = areas.NewCustomAreasRow()
            blank.ACTIVE = "Y" : blank.Flag = "I"
            areas.AddCustomAreasRow(blank)
            Dim grid = CType(stepOne.Controls.Find("dgvGeographicAreas", True).Single(), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("Delete", grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Single(Function(r) r.DataBoundItem IsNot Nothing AndAlso CType(r.DataBoundItem, DataRowView).Row Is blank).Index)

            stepOne.GetType().GetMethod("DeleteCurrentRow", flags).Invoke(stepOne, Nothing)

            Assert.Equal(DataRowState.Detached, blank.RowState)
            Assert.Equal(areas.Rows.Count, grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        End Using
        answer.Stop()
    End Sub

End Class
