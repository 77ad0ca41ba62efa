Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' The VendorFolder Event Log's sanctions and follow-ups (036/064) and the VendorList vendor reports (040) that read
''' what they save, through the programs' SOAP clients as their windows call them, against the central web services
''' stand-in and its database.
''' </summary>
Public Class VendorEventsAndReportsJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>VF2 Civil Money Penalty > OK (036 frmCivilMoneyPenalty): the penalty is saved under its follow-up activity's id and read back by it.</summary>
    <Fact>
    Public Sub ACivilMoneyPenaltyIsSavedUnderItsActivity()
        Dim request As String = String.Empty
        Call New Translator().toXML(New CivilMoneyPenalty With {.VendorID = "541", .PenaltyDate = Date.Today, .PenaltyAssessed = 250D, .DisqDays = 10, .StaffMember = "CLINIC1"}, request)
        Dim activity As New FollowupActivity
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveCivilMoneyPenalty(Date.Today, 0, False, request), CType(activity, DRALENIA.BPDS.BusinessObject))
        Dim penalty As New CivilMoneyPenalty
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetCivilMoneyPenaltyByID(activity.FollowUpActivityId), CType(penalty, DRALENIA.BPDS.BusinessObject))

        Assert.Equal(250D, penalty.PenaltyAssessed)
        Assert.Equal(10, penalty.DisqDays)
    End Sub

    ''' <summary>VF2 Compliance Investigation Completed (064 frmCompleteComplianceBuy): the vendor's investigation is read as the window reads it, with its referral.</summary>
    <Fact>
    Public Sub AComplianceInvestigationIsReadForItsCompletion()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VendorInvestigation (VendorInvestigationID, VendorID, DateInitiated, Description, InvestigationStatus) VALUES (5421, '542', '2026-12-01', 'High risk', 'Open')")
        central.ExecuteNonQuery("INSERT INTO VendorInvestigationReferrals (VendorInvestigationID, ReferredTo) VALUES (5421, 'State police')")
        Dim records As New dsVendorInvestigationRecords
        records.ReadXml(New IO.StringReader(ServiceInstance.VendorServices.GetVendorInvestigation(5421)), XmlReadMode.DiffGram)

        Assert.Equal("542", records.VendorInvestigation(0).VendorID)
        Assert.Equal("State police", records.VendorInvestigationReferrals(0).ReferredTo)
        Assert.True(records.VendorInvestigationReferrals(0).VendorInvestigationReferralID > 0)
    End Sub

    ''' <summary>VF2 Compliance Investigation > OK with a criterion checked (064 frmHiRisk_InitiateComplianceInvestigation): the
    ''' records saved come back with the detail row's id as the database gave it.</summary>
    <Fact>
    Public Sub AComplianceInvestigationsDetailComesBackWithItsId()
        Dim records As New dsVendorInvestigationRecords
        Dim investigation = records.VendorInvestigation.NewVendorInvestigationRow()
        investigation.VendorInvestigationID = 5491 : investigation.VendorID = "549" : investigation.Description = "High risk"
        records.VendorInvestigation.Rows.Add(investigation)
        Dim detail = records.VendorInvestigationDetails.NewVendorInvestigationDetailsRow()
        detail.VendorInvestigationID = 5491 : detail.WasAssignedBy = "C" : detail.HighRiskCriteriaID = 1
        records.VendorInvestigationDetails.Rows.Add(detail)
        Dim request As New IO.StringWriter
        records.WriteXml(request, XmlWriteMode.DiffGram)
        Dim saved As New dsVendorInvestigationRecords
        saved.ReadXml(New IO.StringReader(ServiceInstance.VendorServices.SaveVendorInvestigation(request.ToString())))

        Assert.Equal(CDec(mServices.NewCentralHelper().ExecuteScalar("SELECT VendorInvestigationDetailsID FROM VendorInvestigationDetails WHERE VendorInvestigationID = 5491")), saved.VendorInvestigationDetails.Single().VendorInvestigationDetailsID)
    End Sub

    ''' <summary>VF2 Event Log > Claims > Claim > OK (064 frmClaim): the claim is saved with its event.</summary>
    <Fact>
    Public Sub AClaimIsSaved()
        Dim request As String = String.Empty
        Call New Translator().toXML(New VendorClaim With {.VendorID = "543", .ClaimDate = Date.Today, .ClaimAssessed = 75.5D, .StaffMember = "CLINIC1", .ClaimReason = "1", .Note = "Overcharge"}, request)
        Dim saved As New VendorEvent
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveClaim(Date.Today, "Claim", request), CType(saved, DRALENIA.BPDS.BusinessObject))

        Assert.Equal(75.5D, CDec(mServices.NewCentralHelper().ExecuteScalar("SELECT CLAIMASSESSED FROM VENDORCLAIM WHERE VENDORID = '543'")))
        Assert.True(saved.EventId > 0)
    End Sub

    ''' <summary>VF2 Event Log > Sanctions > Rescission > OK (064 frmRescission): the rescission is saved with its follow-up activity.</summary>
    <Fact>
    Public Sub ARescissionIsSaved()
        Dim request As String = String.Empty
        Call New Translator().toXML(New Rescission With {.VendorID = "544", .RescissionDate = Date.Today, .RescissionAmount = 40D, .StaffMember = "CLINIC1", .Note = "Paid back"}, request)
        Dim activity As New FollowupActivity
        Call New Translator().fromXML(ServiceInstance.VendorServices.SaveRecission(Date.Today, 0, False, request), CType(activity, DRALENIA.BPDS.BusinessObject))

        Assert.Equal(40D, CDec(mServices.NewCentralHelper().ExecuteScalar("SELECT RESCISSIONAMOUNT FROM VENDORRESCISSION WHERE VENDORID = '544'")))
        Assert.True(activity.FollowUpActivityId > 0)
    End Sub

    ''' <summary>VF2 Compliance Investigation Completed: the investigator of a returned buy's check is read by id, by name.</summary>
    <Fact>
    Public Sub AComplianceBuyInvestigatorIsReadById()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO ComplianceBuyInvestigator (ComplianceBuyInvestigatorID, FirstName, LastName) VALUES (545, 'Ann', 'Buyer')")
        central.ExecuteNonQuery("INSERT INTO ComplianceBuyInvestigator (ComplianceBuyInvestigatorID, FirstName, LastName) VALUES (546, 'Bob', 'Shopper')")
        Dim investigator As DataTable = ServiceInstance.VendorServices.GetComplianceBuyInvestigatorByID(546)

        Assert.Equal(1, investigator.Rows.Count)
        Assert.Equal("Bob Shopper", investigator.Rows(0).Item("Name"))
    End Sub

    ''' <summary>VF1 a shared address edited (061 frmAddressManager): the old address is kept as a new record and a sharer's cross reference is moved onto it.</summary>
    <Fact>
    Public Sub ASharedAddressIsKeptForASharerNotTicked()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (5471, 'VENDOR', '547', 1, 'Mail', 'Y')")
        Dim addressId As Integer = WIC.LocalCache.ServiceInstance.SystemServices.SaveAddressRecord(0, "9 Old Road", "", "Springfield", "ZZ", "123450000", "", "")
        Call WIC.LocalCache.ServiceInstance.SystemServices.SaveAddressCrossRefRecord(5471, "VENDOR", "547", addressId, "Mail", "Y")

        Assert.Equal("9 Old Road", central.ExecuteScalar("SELECT Address1 FROM Address WHERE AddressID = " & addressId))
        Assert.Equal(CLng(addressId), CLng(central.ExecuteScalar("SELECT AddressID FROM AddressCrossRef WHERE AddressCrossRefID = 5471")))
    End Sub

    ''' <summary>
    ''' Vendor reports (040 frmVendorReports): a monitoring visit with a violation is listed by Vendor Monitoring with its
    ''' monitor, reason and violation, and its violation by Violation Summary with the vendor's primary agency.
    ''' </summary>
    <Fact>
    Public Sub AMonitoringVisitAndItsViolationAreReported()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('548', 'Birch Foods', '3')")
        central.ExecuteNonQuery("INSERT INTO VIOLATIONTYPE (CATEGORY, VIOLATIONTYPEID, DESCRIPTION, SANCTIONPOINTS, ACTIVE, CLASSIFICATION) VALUES ('State', '98', 'Expired food on shelf', 4, 'Y', 'B')")
        central.ExecuteNonQuery("INSERT INTO VENDORLAASSOCIATION (VENDORID, AGENCYID, PRIMARYAGENCY) VALUES ('548', '010', 'Y')")
        Dim visit As New MonitoringVisit With {.VendorId = "548", .MonitorResourceID = 1, .VisitDate = New Date(2026, 11, 3)}
        visit.ReasonsForVisit.Add(New MonitoringVisitReason With {.ReasonCode = "2"})
        visit.Violations.Add(New Violation With {.VendorId = "548", .Category = "State", .ViolationTypeCode = "98", .IdentifiedDate = visit.VisitDate, .SanctionPoints = 4})
        Call New VendorServicesAgent().SaveMonitoringVisitEvent(visit.VisitDate, "Monitoring Visit", "11", visit)

        Dim monitoring As New VendorMonitoringReportListItems, summary As New ViolationSummaryListItems
        Call New Translator().fromXML(ServiceInstance.VendorServices.GetVendorMonitoringReportListItems(New Date(2026, 11, 1), New Date(2026, 11, 30)), monitoring)
        Call New Translator().fromXML(ServiceInstance.VendorServices.GetViolationSummaryListItems(New Date(2026, 11, 1), New Date(2026, 11, 30)), summary)

        Dim row = monitoring.Cast(Of VendorMonitoringReportListItem)().Single(Function(i) i.VendorId = "548")
        Assert.Equal("Expired food on shelf", row.ViolationDescription)
        Assert.Equal("Complaint", row.VisitReason)
        Dim violation = summary.Cast(Of ViolationSummaryListItem)().Single(Function(i) i.VendorId = "548")
        Assert.Equal("Birch Foods Central Agency", violation.VendorName & " " & violation.AgencyName)
    End Sub

    ''' <summary>VF2 Event Log > Add Event > Approved Checks Adjusted Payment (064 frmChecksApprovedAdjustedPayAmount): the
    ''' window opens with no error, its benefits grid on the starting row; two benefits typed into it are its two rows.</summary>
    <Fact>
    Public Sub TheAdjustedPaymentGridOpensOnItsStartingBenefitRow()
        Dim boxes As Integer = 0
        ' A message box the window shows is counted and closed, as the user would.
        Using user As New System.Windows.Forms.Timer With {.Interval = 200}, form As New WIC.Windows.Vendor.frmChecksApprovedAdjustedPayAmount(Nothing) With {.Mode = WIC.Windows.Common.FormModeTypeEnum.Add}
            AddHandler user.Tick, Sub()
                                      For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToArray()
                                          boxes += 1
                                          box.Close()
                                      Next
                                  End Sub
            user.Start()
            form.Show()
            Dim grid = CType(form.Controls.Find("ugChecksApproved", True).Single(), Infragistics.Win.UltraWinGrid.UltraGrid)

            Assert.Equal(0, boxes)
            Assert.Equal(1, grid.Rows.Count)

            ' Two benefits typed into the grid (a key typed shows its add-row), the second into the new row below the first,
            ' are its two rows.
            Dim cells As System.Windows.Forms.DataGridView = grid
            For Each benefit In {New Object() {"60000011", "12/01/2026", "20.00", "18.50"}, New Object() {"60000012", "12/01/2026", "10.00", "9.50"}}
                Dim y As Integer = If(cells.NewRowIndex < 0, 0, cells.NewRowIndex)
                For i = 0 To 3
                    cells.CurrentCell = cells(i, y)
                    y = cells.CurrentCellAddress.Y
                    cells.BeginEdit(True)
                    cells.EditingControl.Text = CStr(benefit(i))
                    cells.EndEdit()
                    grid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
                Next
            Next
            Assert.Equal(2, grid.Rows.Count)
        End Using
    End Sub

    ''' <summary>VendorList > File > Reports (040 frmVendorReports): the other vendor reports are listed after
    ''' the four; one over a date range reads its rows through its data call into its definition.</summary>
    <Fact>
    Public Sub TheVendorReportsListOffersTheOtherVendorReports()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CONTRACTSTARTDATE, CURRENTSTATUS) VALUES ('551', 'Birch Market', '2026-01-01', '3')")
        Using form As New WIC.Windows.Vendor.frmVendorReports(Nothing)
            form.Show()
            Dim rows = CType(form.Controls.Find("lstReportSelection", True).Single(), System.Windows.Forms.ListView).Items.Cast(Of System.Windows.Forms.ListViewItem)()
            Dim report = CType(rows.Single(Function(row) row.Text = "Vendors With No Redemptions In Last 90 Days").Tag, WIC.Windows.Vendor.frmVendorReports.ListedReport)

            Dim definition = Assert.IsType(Of WIC.Windows.Vendor.VendorsWithNoRedemptionsInLast90DaysReportDefinition)(report.Define(#9/1/2026#, #11/30/2026#, {}))
            Assert.Contains(CType(definition.Data, VendorNoRedemptionListItems).Cast(Of VendorNoRedemptionListItem)(), Function(item) item.VendorId = "551")
        End Using
    End Sub

    ''' <summary>VendorList > File > Reports > Civil Money Penalties (040 frmVendorReports): the report opens its own
    ''' dialog (frmCivilMoneyPenalties), which reads the penalties of its dates; the report is their definition.</summary>
    <Fact>
    Public Sub AReportWhoseDialogReadsItsRowsSendsThem()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDORCIVILMONEYPENALTY (CIVILMONEYPENALTYID, VENDORID, PENALTYDATE, PENALTYASSESSED) VALUES (5530, '553', '2026-11-02', 300)")
        Dim report = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Civil Money Penalties")

        Using dialog = CType(report.Dialog(), WIC.Windows.Vendor.frmCivilMoneyPenalties)
            dialog.CMPListItems = New CivilMoneyPenaltyListItems
            Call New Translator().fromXML(ServiceInstance.VendorServices().GetCMPsReportData(#11/1/2026#, #11/30/2026#), CType(dialog.CMPListItems, DRALENIA.BPDS.BusinessObjectCollection))

            Dim definition = Assert.IsType(Of WIC.Windows.Vendor.CivilMoneyPenaltiesReportDefinition)(report.FromDialog(dialog, {}))
            Assert.Contains(CType(definition.Data, CivilMoneyPenaltyListItems).Cast(Of CivilMoneyPenaltyListItem)(), Function(item) item.VendorID = "553")
        End Using
    End Sub

    ''' <summary>VendorList > Vendor Reports > Civil Money Penalties: a penalty saved in the vendor's Event Log (VF2 Civil Money
    ''' Penalty) is read with its vendor's name and address and the collection saved below it.</summary>
    <Fact>
    Public Sub ACivilMoneyPenaltySavedIsReportedWithItsCollection()
        Dim request As String = String.Empty
        Call New Translator().toXML(New CivilMoneyPenalty With {.VendorID = "101", .PenaltyDate = #11/20/2026#, .PenaltyAssessed = 300D, .DisqDays = 5, .StaffMember = "CLINIC1"}, request)
        Dim activity As New FollowupActivity
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveCivilMoneyPenalty(#11/20/2026#, 0, False, request), CType(activity, DRALENIA.BPDS.BusinessObject))
        Call New Translator().toXML(New VendorCollection With {.VendorID = "101", .CheckAmount = 120D, .DateReceived = #11/25/2026#}, request)
        ServiceInstance.VendorServices().SaveVendorCollection(#11/25/2026#, activity.FollowUpActivityId, False, request)
        Dim items As New CivilMoneyPenaltyListItems
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetCMPsReportData(#11/1/2026#, #11/30/2026#), CType(items, DRALENIA.BPDS.BusinessObjectCollection))

        Dim row = items.Cast(Of CivilMoneyPenaltyListItem)().Single(Function(i) i.VendorID = "101" AndAlso i.PenaltyAssessed = 300D)
        Assert.Equal("Corner Grocery 20 Main Street 120.00 180.00", String.Join(" ", row.TradeName, row.PhysicalAddress1, row.AmountRescinedCollected, row.UnPaidBalance))
    End Sub

    ''' <summary>VendorList > File > Reports > Vendor Listing - Numeric by Vendor ID (040 frmVendorReports): the shipped vendors
    ''' are listed with their physical addresses (v_Vendor_Addresses).</summary>
    <Fact>
    Public Sub TheVendorListingListsTheVendorsWithTheirAddresses()
        Dim report = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Listing - Numeric by Vendor ID")

        Dim definition = Assert.IsType(Of WIC.Windows.Vendor.VendorListingReportDefinition)(report.Define(Date.MinValue, Date.MinValue, {}))
        Assert.Equal("20 Main Street", CType(definition.Data, VendorListings).Cast(Of VendorListing)().Single(Function(vendor) vendor.VendorId = "101").PhysicalAddress1)
    End Sub

    ''' <summary>VendorList > File > Reports > Vendor Listing - Numeric by Vendor ID / Alphabetic: a vendor with no reinstate or
    ''' termination date prints them blank (the mapping reads the listing's read-only ...AsString texts).</summary>
    <Fact>
    Public Sub TheVendorListingPrintsNoDateBlank()
        Dim definition = CType(WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Listing - Numeric by Vendor ID").Define(Date.MinValue, Date.MinValue, {}), WIC.Windows.Vendor.VendorListingReportDefinition)
        definition.InitializeData()
        Dim row As DataRow = CType(definition.Data, DataSet).Tables("VendorListing_ttx").Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("VendorID")) = "101")
        Assert.Equal("[][]", "[" & CStr(row("ReinstateDate")) & "][" & CStr(row("TerminationDate")) & "]")
    End Sub

    ''' <summary>VendorList > File > Reports > Vendors without Monitoring Visits (040 frmVendorReports): the report opens its
    ''' own dialog, and its data call is served, its rows read into its definition: a vendor's last
    ''' monitoring visit (V_VENDOR_WITHOUT_MONITORING_REPORTITEMS).</summary>
    <Fact>
    Public Sub AReportWithItsOwnDialogOpensItAndReadsItsRows()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('552', 'Cedar Foods', '3')")
        For Each visitDate In {#10/2/2026#, #10/5/2026#}
            Call New VendorServicesAgent().SaveMonitoringVisitEvent(visitDate, "Monitoring Visit", "11", New MonitoringVisit With {.VendorId = "552", .MonitorResourceID = 1, .VisitDate = visitDate})
        Next
        Dim report = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendors without Monitoring Visits")

        Using dialog = report.Dialog()
            Assert.IsType(Of WIC.Windows.Vendor.frmGenerateVendorWithoutMonitoringVisit)(dialog)
        End Using
        Dim definition = Assert.IsType(Of WIC.Windows.Vendor.VendorWithoutMonitoringReportDefinition)(report.Define(#10/1/2026#, #10/31/2026#, {}))
        Dim row = CType(definition.Data, VendorWithoutMonitoringReportListItems).Cast(Of VendorWithoutMonitoringReportListItem)().Single(Function(i) i.VendorId = "552")
        Assert.Equal("552 Cedar Foods " & #10/5/2026#, row.VendorId & " " & row.VendorName & " " & row.LastVisitDate)
    End Sub

    ''' <summary>VendorList > File > Reports > Default Food Package (040 frmVendorReports): the shipped food packages are read
    ''' with their food items in distribution items, and the distribution items the peer groups price.</summary>
    <Fact>
    Public Sub TheDefaultFoodPackageReportReadsThePackagesAndTheirPeerGroupPrices()
        Dim report = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Default Food Package")

        Dim data = CType(Assert.IsType(Of WIC.Windows.Vendor.DefaultFoodPackageReportDefinition)(report.Define(Date.MinValue, Date.MinValue, {})).Data, dsDefaultFoodPackageReportData)
        Assert.Equal(3.0F, data.FoodPackageData.Single(Function(row) row.FoodPackageID = 1 AndAlso row.DistItemID = 202).DistMultiplier)
        Assert.Equal(16.0F, data.DataByPeerGroup.Single(Function(row) row.FoodPackageID = 4 AndAlso row.PeerGroup = "1").AveragePrice)
    End Sub

    ''' <summary>VendorList > File > Reports > Vendor Violations (040 frmVendorReports, 064 frmViolationsAndSanctions): a
    ''' violation found on a monitoring visit is read for its vendor, under the visit.</summary>
    <Fact>
    Public Sub AVendorsViolationIsReadForTheVendorViolationsReport()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('554', 'Elm Foods', '3')")
        Dim visit As New MonitoringVisit With {.VendorId = "554", .MonitorResourceID = 1, .VisitDate = New Date(2026, 10, 7)}
        visit.Violations.Add(New Violation With {.VendorId = "554", .Category = "Federal", .ViolationTypeCode = "1", .IdentifiedDate = visit.VisitDate, .SanctionPoints = 2})
        Call New VendorServicesAgent().SaveMonitoringVisitEvent(visit.VisitDate, "Monitoring Visit", "11", visit)
        Dim report = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Violations")

        Using dialog = CType(report.Dialog(), WIC.Windows.Vendor.frmViolationsAndSanctions)
            Call New Translator().fromXML(ServiceInstance.VendorServices().GetVendorViolationReportData(#10/1/2026#, #10/31/2026#, "0", "Vendors", "554"), CType(dialog.VVListItems, DRALENIA.BPDS.BusinessObjectCollection))

            Dim definition = Assert.IsType(Of WIC.Windows.Vendor.VendorViolationsReportDefinition)(report.FromDialog(dialog, {}))
            Assert.Equal("Monitoring Visit", CType(definition.Data, VendorViolationReportItems).Cast(Of VendorViolationReportItem)().Single().EventActivity)
        End Using
    End Sub

    ''' <summary>VendorList > File > Reports > Integrity Profile (064 frmGenerateIntegrityProfile): the vendors authorized by
    ''' the federal fiscal year's end are read for its file, with the state's code and their store's vendor type.</summary>
    <Fact>
    Public Sub TheIntegrityProfileReadsTheAuthorizedVendors()
        Dim items As New TipReportListItems
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetTipReportListItems(#10/1/2025#, #9/30/2026#, "MONTHEND"), items)

        Dim vendor = items.Cast(Of TipReportListItem)().Single(Function(item) item.VendorId = "101")
        Assert.Equal("ZZ Corner Grocery R", vendor.AgencyCode & " " & vendor.VendorName & " " & vendor.VendorType)
    End Sub

    ''' <summary>VF2 Event Log > Add Event > Not Approved Checks (036 frmChecksNotApproved): Reason Denied takes no more than
    ''' the 3 characters its column (REASONDENIED) holds.</summary>
    <Fact>
    Public Sub AReasonDeniedTakesNoMoreThanItsColumnHolds()
        Using form As New VendorFolder.frmChecksNotApproved(Nothing) With {.Mode = WIC.Windows.Common.FormModeTypeEnum.Add}
            form.Show()
            Dim grid = CType(form.Controls.Find("dgvChecks", True).Single(), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("Reason Denied", 0)

            Assert.True(grid.BeginEdit(True))
            Assert.Equal(3, CType(grid.EditingControl, System.Windows.Forms.TextBox).MaxLength)
        End Using
    End Sub

    ''' <summary>VendorList > Vendor Reports, a whole-month report (Vendor Error Analysis): the month of the From date is read by
    ''' 059's report class, its rejection reasons among the parameters.</summary>
    <Fact>
    Public Sub AMonthReportIsReadForTheMonthOfItsFromDate()
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetVendorErrorAnalysisReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, 12, 2026), data)

        Dim parameters = CType(data, WIC.Reporting.ReportData).GetReportParameters()
        Assert.Equal("202612 Missing signature", CStr(parameters.Single(Function(p) p.Name = "FISCALPERIOD").Value) & " " & CStr(parameters.Single(Function(p) p.Name = "REJECTIONDESC1").Value))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Food Distribution Items - Average and Maximum Prices: 059's report class reads the
    ''' items priced in the peer groups.</summary>
    <Fact>
    Public Sub TheFoodDistributionItemsPricesAreReadByPeerGroup()
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetFoodDistributionItemsPricesReportData(), data)

        Dim rows = CType(data, WIC.Reporting.ReportData).GetReportData().Tables("FoodDistItemsPrices_ttx").Rows.Cast(Of DataRow)()
        Assert.Equal("203 1, 203 2", String.Join(", ", rows.Select(Function(r) CStr(r("DistributionCode")) & " " & CStr(r("PeerGroup")))))
    End Sub

    ''' <summary>VendorList > Vendor Reports > High Cost Food Instruments: the month's instruments paid near their peer group's
    ''' maximum at a vendor with enough of them are read by 059's report class (procedure GetHighCostFoodInstrument).</summary>
    <Fact>
    Public Sub TheHighCostFoodInstrumentsOfTheMonthAreRead()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODINSTTYPEPRICE (FOODINSTRUMENTTYPE, PEERGROUP, AVGPRICE, PRICE) VALUES ('93C', 1, 20, 25)")
        For i As Integer = 1 To 10
            central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (" & (93000 + i) & ", 70001, '930000" & i.ToString("00") & "', '93C', 24, '2026-11-" & (10 + i) & "', '101', 1)")
        Next
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetHighCostFoodInstrumentsReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, 11, 2026), data)

        Dim rows = CType(data, WIC.Reporting.ReportData).GetReportData().Tables("HighCostFI_ttx").Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("FOODINSTRUMENTTYPE")) = "93C").ToList()
        Assert.Equal("10 101 4 20", rows.Count & " " & CStr(rows(0)("VENDORID")) & " " & CDbl(rows(0)("AMTOVERPEERGROUPAVG")) & " " & CDec(rows(0)("PERCENTABOVEPEERGROUPAVERAGE")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Establish Vendor Peer Groups (064 frmGenerateEstablishVendorPeerGroups): the month's
    ''' peer group prices of the type kept in PEERGROUPFOODINSTTYPEPRICEHIST are read with the vendors' average costs.</summary>
    <Fact>
    Public Sub EstablishVendorPeerGroupsReadsTheMonthsPeerGroupPrices()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODINSTTYPEPRICEHIST (PRICECYM, FOODINSTRUMENTTYPE, PEERGROUP, AVGPRICE, PRICE) VALUES ('202610', '93', 1, 20, 25)")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (93100, 70001, '93100001', '93', 22, '2026-10-12', '101', 1)")
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetEstablishVendorPeerGroupsReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, "93", 10, 2026), data)

        Dim table As DataTable = CType(data, WIC.Reporting.ReportData).GetReportData().Tables(0)
        Dim peerGroup As DataRow = table.Rows(0)
        Assert.Equal("Large stores 22 20", CStr(peerGroup(2)) & " " & CDec(peerGroup(3)) & " " & CDec(peerGroup(4)))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendors With No Activity: 059's report class lists the authorized vendors with no
    ''' instrument paid from the From date to the To date (VendorServices.VendorsWithNoActivityReportData).</summary>
    <Fact>
    Public Sub TheVendorsWithNoInstrumentPaidInTheDatesAreListed()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (93200, 70001, '93200001', '93', 12, '2026-09-15', '102', 1)")
        Dim report = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendors With No Activity")

        Dim definition = Assert.IsType(Of WIC.Windows.Vendor.VendorsWithNoActivityReportDefinition)(report.Define(#9/1/2026#, #9/30/2026#, {}))
        Dim vendors = CType(definition.Data, DataSet).Tables("InactiveVendors_ttx").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("VendorID")))
        Assert.Equal("101 103", String.Join(" ", vendors.Where(Function(v) v.Length = 3 AndAlso v.StartsWith("10"))))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Peer Group Price Override (064 frmPeerGroupPriceOverride): the peer group prices
    ''' overridden in the dates are read through the vendor agent (procedure uspVendorReportPeerGroupPriceOverride).</summary>
    <Fact>
    Public Sub ThePeerGroupPricesOverriddenInTheDatesAreRead()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO PEERGROUPFOODITEMHISTORY (PEERGROUP, DISTRIBUTIONITEMID, CHANGEDTTIME, AVERAGEPRICE, OVERRIDEPRICE, MAXPRICE, CREATEUSERID) VALUES ('1', 203, '20260812 10:15:00', 3.5, 3.9, 3.9, 'clinic1')")
        Using dialog = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Peer Group Price Override").Dialog()
            Assert.IsType(Of WIC.Windows.Vendor.frmPeerGroupPriceOverride)(dialog)
        End Using

        Dim rows = WIC.ServiceAgents.Instance.VendorServicesAgent.VendorReportPeerGroupPriceOverride(Nothing, #8/1/2026#, #8/31/2026#, False).Tables(0).Rows
        Assert.Equal("1 Large stores 203 3.9 08/12/2026", String.Join(" ", rows(0)("PEERGROUP"), rows(0)("PEERGROUPDESCRIPTION"), rows(0)("DISTRIBUTIONITEMID"), rows(0)("OVERRIDEPRICE"), CDate(rows(0)("CHANGEDTTIME")).ToString("MM/dd/yyyy")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > High Cost Vendor Summary by Vendor and by Food Instrument Type: the vendors whose
    ''' average paid for a type in the month of the From date is the state's percent above their peer group's average, with
    ''' the fewest instruments or more, are read by 059's report classes from the query text of their views.</summary>
    <Fact>
    Public Sub TheHighCostVendorSummariesListTheVendorsAboveTheirPeerGroupsAverage()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODINSTTYPEPRICE (FOODINSTRUMENTTYPE, PEERGROUP, AVGPRICE, PRICE) VALUES ('95A', 1, 20, 25)")
        For i As Integer = 1 To 20
            central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (" & (95000 + i) & ", 70001, '950000" & i.ToString("00") & "', '95A', " & If(i <= 10, "23", "21") & ", '2026-09-" & (i + 5).ToString("00") & "', '" & If(i <= 10, "102", "104") & "', 1)")
        Next

        For Each name As String In {"High Cost Vendor Summary by Vendor", "High Cost Vendor Summary by Food Instrument Type"}
            Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = name).Define(#9/1/2026#, #9/15/2026#, {})
            Dim rows = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("FoodInstrumentType")) = "95A")
            Assert.Equal("102 Main Street Market 10 23 20 1", String.Join(", ", rows.Select(Function(r) r("VendorId") & " " & r("VendorDesc") & " " & r("FINo") & " " & r("AVGPRICE") & " " & r("PeerGroupAvg") & " " & r("Rank"))))
        Next
    End Sub

    ''' <summary>VendorList > Vendor Reports > Authorized Vendors, Action Date Due, Corporate Store Listing and Routine Monitoring
    ''' Schedule read their rows from views of the vendors (V_AUTHORIZED_VENDORS, V_EVENTFOLLOWUP_ACTIONDATE, V_CORPORATE_STORES,
    ''' V_ROUTINE_MONITORING_SCHEDULE): the shipped vendors, and an event with its action date.</summary>
    <Fact>
    Public Sub TheVendorViewReportsReadTheShippedVendorsAndTheirActionDates()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, TYPE, STARTDATE, ACTIONDATE) VALUES (9301, '102', 51, '2026-12-18', '2026-12-28')")
        Dim authorized As New AuthorizedVendorListItems, actions As New FAEventActionDateListItems, stores As New CorporateStores, routine As New RoutineMonitoringReportListItems
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetAuthorizedVendors(), authorized)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetFAEventActionDates(), actions)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetCorporateStores("1", "0"), stores)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetRoutineMonitoringReportListItems(100), routine)

        Assert.Equal("Corner Grocery 20 Main Street", String.Join(" ", authorized.Cast(Of AuthorizedVendorListItem)().Where(Function(v) v.VendorId = "101").Select(Function(v) v.VendorName & " " & v.PhysicalAddress1)))
        Assert.Equal("Main Street Market Telephone Call", String.Join(" ", actions.Cast(Of FAEventActionDateListItem)().Where(Function(a) a.ActionDate = #12/28/2026#).Select(Function(a) a.VendorName & " " & a.EventFollowup)))
        Assert.Equal("101 102", String.Join(" ", stores.Cast(Of CorporateStore)().Select(Function(c) c.VendorId).Distinct().OrderBy(Function(id) id)))
        Assert.Contains(routine.Cast(Of RoutineMonitoringReportListItem)(), Function(v) v.VendorId = "103" AndAlso v.PhysicalAddress1 = "3 State Street")
    End Sub

    ''' <summary>VendorList > Vendor Reports > Corporate Store Listing, the parent's stores with Include Redemption History
    ''' ticked for a fiscal year in which none redeemed (064 frmCorporateStoreListing): the out-of-range message shows and no
    ''' report of every store is made.</summary>
    <Fact>
    Public Sub ACorporateStoreListingOfAYearWithNoRedemptionsShowsTheOutOfRangeMessage()
        Dim told As New List(Of String)
        Using form As New WIC.Windows.Vendor.frmCorporateStoreListing(), user As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler user.Tick, Sub()
                                      For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToArray()
                                          told.Add(If(box.GetType().Name.Contains("MessageBox"), CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)), box.Text))
                                          box.Close()
                                      Next
                                  End Sub
            user.Start()
            form.Show()
            CType(form.Controls.Find("cboCorporateParents", True).Single(), System.Windows.Forms.ComboBox).SelectedIndex = 1
            CType(form.Controls.Find("lstStoresOwnedByTheCorporateParents", True).Single(), System.Windows.Forms.ListBox).SelectedIndex = 0
            CType(form.Controls.Find("chkIncludeRedemptionHistory", True).Single(), System.Windows.Forms.CheckBox).Checked = True
            CType(form.Controls.Find("nudYear", True).Single(), System.Windows.Forms.NumericUpDown).Value = 2000
            form.GetType().GetMethod("btnOK_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
        End Using

        Assert.Equal({"No data was found for the selected date range."}, told)
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor Training History and Vendors with Pending Price Lists: a training a vendor
    ''' attended and a price list, each dated in the From and To dates (To included), are read with the vendor's name.</summary>
    <Fact>
    Public Sub ATrainingAttendedAndAPriceListInTheDatesAreReported()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO TRAININGATTENDED (TRAININGID, VENDORID, TRAININGTYPE, DATEATTENDED, ATTENDED, FISCALYEAR) VALUES (96001, '103', '1', '2026-07-14', 'Y', '2026')")
        central.ExecuteNonQuery("INSERT INTO VENDORPRICELIST (VENDORID, PRICELISTDATE) VALUES ('103', '2026-07-14')")
        Dim reports = WIC.Windows.Vendor.frmVendorReports.ListedReports

        Dim training = CType(CObj(reports.Single(Function(r) r.Name = "Vendor Training History").Define(#7/1/2026#, #7/14/2026#, {})).Data, TrainingHistoryReportListItems).Cast(Of TrainingHistoryReportListItem)().Single()
        Dim priceList = CType(CObj(reports.Single(Function(r) r.Name = "Vendors with Pending Price Lists").Define(#7/1/2026#, #7/14/2026#, {})).Data, VendorPendingPriceListItems).Cast(Of VendorPendingPriceListItem)().Single()
        Assert.Equal("Capital Pharmacy Annual Training, 103 Capital Pharmacy", training.VendorName & " " & training.Description & ", " & priceList.VendorId & " " & priceList.TradeName)
    End Sub

    ''' <summary>Vendor Training History asked for two vendors: the trainings of each in the From and To dates, none of
    ''' another year.</summary>
    <Fact>
    Public Sub TheTrainingHistoryOfTwoVendorsHoldsEachOnesTrainingsInTheDates()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO TRAININGATTENDED (TRAININGID, VENDORID, TRAININGTYPE, DATEATTENDED, ATTENDED, FISCALYEAR) VALUES " &
            "(96011, '101', '1', '2026-03-02', 'Y', '2026'), (96012, '102', '1', '2026-03-03', 'Y', '2026'), (96013, '101', '1', '2025-03-02', 'Y', '2025')")
        Dim history As New TrainingHistoryReportListItems
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetTrainingHistory({"101", "102"}, #3/1/2026#, #3/31/2026#), history)

        Assert.Equal("101 102", String.Join(" ", history.Cast(Of TrainingHistoryReportListItem)().Select(Function(i) i.VendorId).OrderBy(Function(id) id)))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor By County and Vendor Ranking by Number of Checks Redeemed: the shipped
    ''' redemptions (REDEMPTIONHISTORY) are read by county for the fiscal year the To date is in (October 2026 on: 2027)
    ''' and by vendor for the month of the From date.</summary>
    <Fact>
    Public Sub TheRedemptionsAreReportedByCountyAndRankedByVendor()
        Dim reports = WIC.Windows.Vendor.frmVendorReports.ListedReports

        Dim counties = CType(CObj(reports.Single(Function(r) r.Name = "Vendor By County").Define(#12/1/2026#, #12/18/2026#, {})).Data, VendorByCountyListItems).Cast(Of VendorByCountyListItem)()
        Dim ranking = CType(CObj(reports.Single(Function(r) r.Name = "Vendor Ranking by Number of Checks Redeemed").Define(#12/1/2026#, #12/18/2026#, {})).Data, VendorRankingListItems).Cast(Of VendorRankingListItem)()
        Assert.Equal("202610 202612 Capital County", counties.Min(Function(c) c.MonthOfRedemption) & " " & counties.Max(Function(c) c.MonthOfRedemption) & " " & counties.First().CountyName)
        Assert.Equal("Corner Grocery 40", ranking.Where(Function(v) v.VendorId = "101").Select(Function(v) v.VendorName & " " & v.RedeemedChecks).Single())
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendors With No Redemptions In Last 90 Days and Monthly State Registration Listing
    ''' read views of the vendors (V_VENDOR_NO_REDEMPTIONS, V_STATE_REGISTRATION_LISTING): a vendor whose last instrument was
    ''' paid long ago, with its local agency, peer group, enrollment (authorization) date and latest termination.</summary>
    <Fact>
    Public Sub TheVendorsWithNoRecentRedemptionAndTheStateRegistrationsAreListed()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (96100, 70001, '96100001', '96', 12, '2024-06-03', '103', 2)")
        central.ExecuteNonQuery("INSERT INTO VENDORLAASSOCIATION (VENDORID, AGENCYID, PRIMARYAGENCY) VALUES ('103', '010', 'Y')")
        central.ExecuteNonQuery("INSERT INTO STATUSHISTORY (STATUSHISTORYID, VENDORID, STATUS, DATEOFCHANGE) VALUES (96101, '103', '4', '2025-03-01')")
        Dim reports = WIC.Windows.Vendor.frmVendorReports.ListedReports

        Dim idle = CType(CObj(reports.Single(Function(r) r.Name = "Vendors With No Redemptions In Last 90 Days").Define(#12/1/2026#, #12/18/2026#, {})).Data, VendorNoRedemptionListItems).Cast(Of VendorNoRedemptionListItem)().Single(Function(v) v.VendorId = "103")
        Dim registered = CType(CObj(reports.Single(Function(r) r.Name = "Monthly State Registration Listing").Define(#12/1/2026#, #12/18/2026#, {})).Data, StateRegistrationListItems).Cast(Of StateRegistrationListItem)().Single(Function(v) v.VendorId = "103")
        Assert.Equal("Capital Pharmacy 3 State Street 06/03/2024, 010 True Small stores 01/01/2024 03/01/2025", idle.TradeName & " " & idle.PhysicalAddress1 & " " & idle.PaidDate.ToString("MM/dd/yyyy") & ", " &
                     registered.AgencyId & " " & registered.IsPrimaryAgency & " " & registered.PeerGroup & " " & registered.EnrollmentDate.ToString("MM/dd/yyyy") & " " & registered.TerminationDate.ToString("MM/dd/yyyy"))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Random Food Instrument Type Sample: 059's report class lists the instruments paid in
    ''' the month of the From date (VendorServices.RandomFITypeSampleReportData).</summary>
    <Fact>
    Public Sub TheRandomSampleListsTheInstrumentsPaidInTheMonth()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (96101, 70001, '96100001', '93', 12, '2026-08-03', '101', 2), (96102, 70001, '96100002', '93', 15, '2026-08-04', '104', 1), (96103, 70001, '96100003', '93', 9, '2026-07-31', '101', 2)")
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().RandomFITypeSampleReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, 8, 2026), data)

        Dim rows = CType(data, WIC.Reporting.ReportData).GetReportData().Tables("RandomFISample_ttx").Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("SerialNo")).StartsWith("961"))
        Assert.Equal("96100001 101 12, 96100002 104 15", String.Join(", ", rows.Select(Function(r) r("SerialNo") & " " & r("VendorID") & " " & CDec(r("PaidAmt")))))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Low Variance Vendor Summary: 059's report class gives a vendor's low variance type
    ''' with its share of the vendor's instruments and dollars in the month (whole-dollar sums divided as decimals).</summary>
    <Fact>
    Public Sub TheLowVarianceSummaryGivesTheTypesShareOfTheVendorsDollars()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTTYPE (FOODINSTRUMENTTYPE, LOWVAR) VALUES ('97L', 'Y')")
        For i As Integer = 1 To 12
            central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (" & (97000 + i) & ", 70001, '970000" & i.ToString("00") & "', '" & If(i <= 10, "97L", "93") & "', " & If(i <= 10, "24", "15") & ", '2026-06-" & (i + 5).ToString("00") & "', '104', 1)")
        Next
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetLowVarianceVendorSummaryReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, 6, 2026), data)

        Dim row = CType(data, WIC.Reporting.ReportData).GetReportData().Tables("LowVarVndrSum_ttx").Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("foodinstrumenttype")) = "97L")
        Assert.Equal("104 10 12 83.33 240 270 88.89", String.Join(" ", row("RedeemedVenId"), row("QtyFI"), row("QTYALL"), row("QtyPercentage"), row("DollarFIType"), row("DollarAll"), row("DollarPercentage")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Low Variance Vendor Summary leaves out a pharmacy (Capital Pharmacy, store type 2).</summary>
    <Fact>
    Public Sub TheLowVarianceSummaryLeavesOutAPharmacy()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTTYPE (FOODINSTRUMENTTYPE, LOWVAR) VALUES ('97P', 'Y')")
        For i As Integer = 1 To 10
            central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (" & (97100 + i) & ", 70001, '971000" & i.ToString("00") & "', '97P', 24, '2024-04-" & (i + 5).ToString("00") & "', '103', 2)")
        Next
        Dim data As Object = New WIC.Reporting.ReportData
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetLowVarianceVendorSummaryReportData(WIC.ServiceAgents.VendorServices.InvokedFromTypeEnum.UserInterface, 4, 2024), data)

        Assert.DoesNotContain(CType(data, WIC.Reporting.ReportData).GetReportData().Tables("LowVarVndrSum_ttx").Rows.Cast(Of DataRow)(), Function(r) CStr(r("RedeemedVenId")) = "103")
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor Activity Summary: an enrolled vendor's instruments paid in the month of the
    ''' From date are summed under the vendor (059 VendorActivitySummary takes the vendor's latest status change).</summary>
    <Fact>
    Public Sub TheVendorActivitySummaryListsAnEnrolledVendorsPaidInstruments()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (93300, 70011, '93300001', '10002', 45.5, '2026-08-12', '102', 1)")

        Dim definition = Assert.IsType(Of WIC.Windows.Vendor.VendorActivitySummaryReportDefinition)(WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Activity Summary").Define(#8/1/2026#, #8/31/2026#, {}))
        Dim row As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("VendorID")) = "102")
        Assert.Equal("Main Street Market 45.5", CStr(row("TradeName")) & " " & CDec(row("CurMoDollarsPaid")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor Average More Than Peer Group Average: the peer group's average paid in the
    ''' month is its amount over its count in cents (127.00 over 3 is 42.33).</summary>
    <Fact>
    Public Sub ThePeerGroupsAveragePaidIsKeptInCents()
        Dim central = mServices.NewCentralHelper()
        For Each paid As Integer In {45, 44, 38}
            central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (" & (93400 + paid) & ", 70011, '934000" & paid & "', '10002', " & paid & ", '2026-07-15', '102', 1)")
        Next

        Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Average More Than Peer Group Average").Define(#7/1/2026#, #7/31/2026#, {})
        Dim group As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("ROWTYPE")) = "2" AndAlso CStr(r("PEERGROUP")) = "1")
        Assert.Equal(42.33D, CDec(group("GROUPAVGPB")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Average Actual Price Comparison: a vendor's paid instruments of a type are counted
    ''' under each item of the type with their average in whole dollars and how many were paid above the peer group's average price.</summary>
    <Fact>
    Public Sub TheAveragePriceComparisonCountsTheInstrumentsPaidAboveThePeerGroupsAverage()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTTYPEITEM (FOODINSTRUMENTTYPE, DISTRIBUTIONITEMID, QUANTITY) VALUES ('98', 201, 4)")
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODINSTTYPEPRICE (FOODINSTRUMENTTYPE, PEERGROUP, AVGPRICE, PRICE) VALUES ('98', 1, 20, 25)")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (98001, 70001, '98000001', '98', 18, '2026-05-04', '101', 1), (98002, 70001, '98000002', '98', 24, '2026-05-05', '101', 1), (98003, 70001, '98000003', '98', 23, '2026-05-06', '101', 1)")

        Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Average Actual Price Comparison").Define(#5/1/2026#, #5/31/2026#, {})
        Dim row As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("FOODINSTRUMENTTYPE")) = "98")
        Assert.Equal("Large stores 4 Milk, 1 gallon 101 3 2 21", String.Join(" ", row("PeerGroup"), row("ItemQUANTITY"), row("FoodItem"), row("VendorID"), row("TotalRedeemed"), row("RedeemedOvrAverage"), row("AVGPrice")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor Error Analysis: a paid instrument rejected under two reasons is one
    ''' instrument processed and rejected, its paid amount taken once (059 VendorErrorAnalysis, joined to its rejection rows).</summary>
    <Fact>
    Public Sub TheErrorAnalysisTakesAnInstrumentWithTwoRejectionsOnce()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, REJECTED, VENDORID, PEERGROUP) VALUES (94101, 70011, '94100001', '10002', 30, '2025-04-10', 'Y', '101', 2)")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTREJECTION (FOODINSTRUMENTID, REJECTIONDATE, REJECTIONCODE) VALUES (94101, '2025-04-10', '1'), (94101, '2025-04-10', '2')")

        Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Error Analysis").Define(#4/1/2025#, #4/30/2025#, {})
        Dim row As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("VENDORID")) = "101")
        Assert.Equal("30 1 1 1 1", String.Join(" ", CDec(row("DOLLARSPROCESSED")), row("NUMBERPROCESSED"), row("NUMBERREJECTED"), row("NUMBERREJECTED1"), row("NUMBERREJECTED2")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor Activity Summary: a vendor's 1900-01-01 placeholder reinstatement date
    ''' (read back by style 101 as 01/01/1900) is reported as no date.</summary>
    <Fact>
    Public Sub TheVendorActivitySummaryReportsAPlaceholderDateAsNone()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("UPDATE VENDOR SET REINSTATEDATE = '1900-01-01' WHERE VENDORID = '102'")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (94201, 70011, '94200001', '10002', 12, '2025-05-12', '102', 1)")

        Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Activity Summary").Define(#5/1/2025#, #5/31/2025#, {})
        Dim row As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("VendorID")) = "102")
        Assert.True(row.IsNull("ReinstatementDate"))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Vendor Activity Summary: a paid instrument with two rejection rows is paid once
    ''' in the vendor's month.</summary>
    <Fact>
    Public Sub TheVendorActivitySummaryPaysAnInstrumentWithTwoRejectionsOnce()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (94301, 70011, '94300001', '10002', 20, '2025-06-12', '102', 1)")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTREJECTION (FOODINSTRUMENTID, REJECTIONDATE, REJECTIONCODE) VALUES (94301, '2025-06-10', '1'), (94301, '2025-06-10', '2')")

        Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Vendor Activity Summary").Define(#6/1/2025#, #6/30/2025#, {})
        Dim row As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("VendorID")) = "102")
        Assert.Equal(20D, CDec(row("CurMoDollarsPaid")))
    End Sub

    ''' <summary>VendorList > Vendor Reports > Small Volume Vendors: an outlet with few participants that redeemed 1000 checks in
    ''' the month is listed with its count (059 SmallVolumeVendors, COUNT_FI).</summary>
    <Fact>
    Public Sub ASmallVolumeVendorsThousandChecksAreCounted()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) " &
            "SELECT 990000 + a.n * 100 + b.n * 10 + c.n, 70011, CAST(99000000 + a.n * 100 + b.n * 10 + c.n AS varchar(8)), '10002', 1, '2025-07-15', '104', 1 FROM " &
            "(SELECT 0 AS n UNION ALL SELECT 1 UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4 UNION ALL SELECT 5 UNION ALL SELECT 6 UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9) a CROSS JOIN " &
            "(SELECT 0 AS n UNION ALL SELECT 1 UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4 UNION ALL SELECT 5 UNION ALL SELECT 6 UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9) b CROSS JOIN " &
            "(SELECT 0 AS n UNION ALL SELECT 1 UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4 UNION ALL SELECT 5 UNION ALL SELECT 6 UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9) c")

        Dim definition As Object = WIC.Windows.Vendor.frmVendorReports.ListedReports.Single(Function(listed) listed.Name = "Small Volume Vendors").Define(#7/1/2025#, #7/31/2025#, {})
        Dim row As DataRow = CType(definition.Data, DataSet).Tables(0).Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("VENDOR_CODE")) = "104")
        Assert.Equal("1000", CStr(row("COUNT_FI")))
    End Sub

End Class
