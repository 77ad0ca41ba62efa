Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' The vendor views that jobs read (V_UNVOIDED_FOOD_INSTRUMENTS, V_VENDORPROFILE_REDEMPTION_HISTORY,
''' V_TERMINATED_VENDORS, V_VENDOR_COMPLAINT), through the programs' SOAP clients as their windows call them, on what the
''' windows' saves write into the central database.
''' </summary>
Public Class VendorViewJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>VF2 compliance buy wizard: its Void button is enabled while the buy's participant has an unvoided check, not after Void.</summary>
    <Fact>
    Public Sub TheVoidButtonFollowsTheBuysUnvoidedChecks()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, COMPLIANCEBUY) VALUES (6501, '65000001', 'Y')")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (65011, 6501, '65000011'), (65012, 6501, '65000012')")
        Dim unvoided = Function() As Boolean
                           Dim chkStatus As String = String.Empty
                           Call New Translator().fromXML(ServiceInstance.VendorServices.HasUnvoidedChecks("65000001"), chkStatus)
                           Return CBool(chkStatus)
                       End Function

        Assert.True(unvoided())
        ServiceInstance.VendorServices.VoidComplianceBuy("65000001", "CLINIC1")
        Assert.False(unvoided())
    End Sub

    ''' <summary>VF1 Print Vendor Profile: the profile holds the vendor's redemptions of the shipped history, its amounts as totals.</summary>
    <Fact>
    Public Sub TheVendorProfileHoldsItsRedemptions()
        Dim profile As New VendorProfileListItem
        Call New Translator().fromXML(ServiceInstance.VendorServices.GetVendorProfile("101", Date.Today.AddYears(-1), Date.Today.AddDays(1)), CObj(profile))

        Assert.Equal(15, profile.RedemptionItems.Count)
        Assert.True(profile.RedemptionItems.Cast(Of VendorProfileRedemptionListItem)().All(Function(r) r.VendorId = "101" AndAlso r.TotalAmountRedeemed > 0))
    End Sub

    ''' <summary>VendorList Reports > Terminated Vendors: a vendor given a Termination event is listed with its date, address and primary agency.</summary>
    <Fact>
    Public Sub ATerminatedVendorIsReported()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('652', 'Elm Grocers', '3')")
        central.ExecuteNonQuery("INSERT INTO VENDORLAASSOCIATION (VENDORID, AGENCYID, PRIMARYAGENCY) VALUES ('652', '010', 'Y')")
        Dim request As String = String.Empty
        Call New Translator().toXML(New TermDisqualification With {.VendorId = "652", .TerminationDate = Date.Today, .BankTermDate = Date.Today, .Reason = "2"}, request)
        ServiceInstance.VendorServices.SaveTermDisqualificationEvent(Date.Today, "Termination", request)

        Dim items As New TerminatedVendors
        Call New Translator().fromXML(ServiceInstance.VendorServices.GetTerminatedVendors(), items)
        Dim row = items.Cast(Of TerminatedVendor)().Single(Function(i) i.VendorId = "652")
        Assert.Equal("Elm Grocers", row.VendorName)
        Assert.Equal("Central Agency", row.AgencyName)
        Assert.Equal(Date.Today, row.TerminatedDate.Date)
    End Sub

    ''' <summary>VendorList Reports > Vendor Complaints: a complaint and its Complaint Resolved follow-up are listed with the type, WIC contact and staff.</summary>
    <Fact>
    Public Sub AResolvedComplaintIsReported()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('653', 'Oak Market', '3')")
        central.ExecuteNonQuery("INSERT INTO Contact (ContactID, Salutation, FirstName, LastName) VALUES (6531, 'Ms.', 'Rosa', 'Diaz')")
        central.ExecuteNonQuery("INSERT INTO ContactCrossRef (ContactCrossRefID, TableName, TableKey, ContactID, ContactType, Active, Title) VALUES (6531, 'VENDOR', 653, 6531, 'WicContact', 'Y', '2')")
        Dim request As String = String.Empty
        Call New Translator().toXML(New Complaint With {.VendorId = "653", .ReceivedDate = Date.Today, .IncidentDate = Date.Today, .ComplaintTypeId = 2, .ReportStaff = "clinic1", .FollowupStaff = "aide01", .ComplaintDescription = "Rude"}, request)
        Dim saved As New VendorEvent
        Call New Translator().fromXML(ServiceInstance.VendorServices.SaveComplaint(Date.Today, "Complaint", request), CType(saved, DRALENIA.BPDS.BusinessObject))
        Call New Translator().toXML(New ResolvedComplaint With {.VendorId = "653", .ResolvedDate = Date.Today}, request)
        ServiceInstance.VendorServices.SaveResolvedComplaint(Date.Today, saved.EventId, True, request)

        Dim items As New VendorComplaintReportListItems
        Call New Translator().fromXML(ServiceInstance.VendorServices.GetVendorComplaintReportListItems(Date.Today.AddDays(-1), Date.Today), items)
        Dim row = items.Cast(Of VendorComplaintReportListItem)().Single(Function(i) i.VendorId = "653")
        Assert.Equal("Rude staff", row.ComplaintTypeDescription)
        Assert.Equal("Ms. Rosa Diaz, Manager", row.WicContactSalutation & " " & row.WicContactFirstName & " " & row.WicContactLastName & ", " & row.WicContactTitle)
        Assert.Equal("Ada Aide", row.StaffName)
        Assert.True(row.ComplaintResolved)
        Assert.Equal("Complaints Resolved", row.FollowupAction)
    End Sub

End Class
