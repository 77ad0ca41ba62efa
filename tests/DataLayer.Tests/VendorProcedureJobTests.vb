' Tests that vendor procedures return or change the expected data for seeded database rows. Each
' test inserts rows through a helper from a class fixture, calls a vendor service agent or
' service, and checks the rows or counts it returns. xUnit shares one fixture per class but builds
' the test class anew for each test, so each constructor re-applies the fixture setup before every
' test. Within each fixture, keys in a table differ between tests, so a test's lookup or count
' sees only its own rows even if earlier rows remain.
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' The vendor procedures as their windows' agents call them online at the state office: Create New Template's
''' fields (064 frmCreateNewTemplate), Manage Monitoring Visits' vendors (040), an Event Log sub-tab (036 ctlEventsTab),
''' an event's attached documents (064 ctlDocumentScanning), the application's peer group step (064
''' CtlPeerGroupSelection) and an event deleted from the Event Log.
''' </summary>
Public Class VendorProcedureJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' Runs before each test, so every call in this class goes online under this user.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub ASavedSignatureAndLogoAreOfferedForANewTemplate()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO USERESIGN (USERID) VALUES ('clinic1')")
        central.ExecuteNonQuery("INSERT INTO VENDORLOGO (LOGOID, DESCRIPTION, ISACTIVE) VALUES (1131, 'State seal', 1)")
        ' The user row is seeded under the same ID passed here, so the signature table's first row
        ' can be matched back to it.
        Dim fields = Instance.VendorServicesAgent().GetMailMergeFields("clinic1", True, True, True)

        Assert.Equal("clinic1", fields.Tables("UserSignature").Rows(0)("UserId"))
        Assert.Contains("State seal", fields.Tables("VendorLogo").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("DESCRIPTION"))))
    End Sub

    ''' <summary>Create New Template (frmCreateNewTemplate): with Select All ticked over the fields offered, one field
    ''' deselected leaves the others selected.</summary>
    <Fact>
    Public Sub DeselectingOneOfAllFieldsOfferedKeepsTheOthersSelected()
        ' Login comes first, then permissions are loaded, and only then is the window constructed.
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Using window As New WIC.Windows.Vendor.frmCreateNewTemplate(Nothing, "Create New Template")
            ' Show raises the form's Load event before its controls are searched.
            window.Show()
            ' Searching all children finds the list inside nested containers, and Single fails the
            ' test if the name matches zero or several controls.
            Dim available = CType(window.Controls.Find("lstAvailable", True).Single(), System.Windows.Forms.ListBox)
            ' Only the checkbox is ticked, so the test depends on its handler selecting every
            ' item.
            CType(window.Controls.Find("chkSelectAllAvailable", True).Single(), System.Windows.Forms.CheckBox).Checked = True
            available.SetSelected(0, False)

            ' With five items, Select All selects five and clearing index 0 leaves four.
            Assert.Equal(available.Items.Count - 1, available.SelectedIndices.Count)
            ' Without this check, an empty or one-item list would pass the count check trivially,
            ' since zero selected equals one minus one.
            Assert.True(available.Items.Count > 1)
        End Using
    End Sub

    <Fact>
    Public Sub MonitoringVisitVendorsCarryTheirAreasName()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDORGEOGRAPHICALAREA (AREAID, NAME, ACTIVE) VALUES (1131, 'North Hills', 'Y')")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, AREAID) VALUES ('1131', 'Hill Grocery', '3', 1131)")

        ' Single fails if the vendor is missing or duplicated, so the area name comes from exactly
        ' the vendor seeded here.
        Assert.Equal("North Hills", Instance.VendorServicesAgent().GetVendorsForMonitoring().Vendors.Single(Function(v) v.VENDORID = "1131").AREANAME)
    End Sub

    <Fact>
    Public Sub ATelephoneCallsCommentIsShownInItsEventLog()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (11321, '1132', '2026-12-01', 12)")
        central.ExecuteNonQuery("INSERT INTO TELEPHONECALL (TELEPHONECALLID, VENDORID, CALLDATE, COMMENTS) VALUES (11321, '1132', '2026-12-01', 'Asked for forms')")
        ' The date range brackets the seeded call's date.
        Dim log = Instance.VendorServicesAgent().GetEventsandActivities("1132", "12", "12", New Date(2026, 11, 1), New Date(2026, 12, 31))

        Assert.Equal("Asked for forms", log.Tables(0).Rows(0)("Comments"))
    End Sub

    <Fact>
    Public Sub ADocumentAttachedOnAnEventIsListedUnderIt()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (11331, '1133', '2026-12-01', 12)")
        central.ExecuteNonQuery("INSERT INTO FOLLOWUPACTIVITY (FOLLOWUPACTIVITYID, VENDORID, STARTDATE, TYPE) VALUES (11332, '1133', '2026-12-02', 57)")
        central.ExecuteNonQuery("INSERT INTO EVENTRELATIONSHIP (EVENTID, FOLLOWUPACTIVITYID) VALUES (11331, 11332)")
        ' The image belongs to the follow-up, not the event, so it is only found through the
        ' event-to-follow-up link seeded above.
        central.ExecuteNonQuery("INSERT INTO VENDORIMAGE (VendorId, ADDEDDTTM, OCCURENCEID) VALUES ('1133', '2026-12-02 10:00:00', 11332)")

        ' The query passes the event ID and the follow-up's type value, yet finds the image stored
        ' under the follow-up's ID.
        Assert.Equal(1, Instance.VendorServicesAgent().GetVendorImages("1133", "57", "11331").Count)
    End Sub

    <Fact>
    Public Sub ADeletedEventsCompletedStepsAreGone()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (11361, '1136', '2026-12-01', 12)")
        central.ExecuteNonQuery("INSERT INTO VendorCompletedCertificationSteps (VendorID, StepID, EventFollowupID, IsFollowup) VALUES ('1136', 1, 11361, 'N')")
        Instance.VendorServicesAgent().DeleteEventFollowup(11361, True, True, 0)

        ' CLng turns whatever numeric type COUNT returns into a Long, so it can be compared with
        ' 0L.
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM VendorCompletedCertificationSteps WHERE VendorID = '1136'")))
    End Sub

    ''' <summary>Event Log > Authorization of a vendor with no contract (036 ctlEvents sends Date.MaxValue as the
    ''' end): the step it completed comes with its date, the tree's mark.</summary>
    <Fact>
    Public Sub AStepCompletedIsMarkedForAnOpenEndedRange()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VendorCertificationSteps (StepID, Active, EventTypeID, IsFollowup, Priority, Description) VALUES (1221, 'Y', 12, 'N', 1, 'Phone interview')")
        central.ExecuteNonQuery("INSERT INTO VendorCompletedCertificationSteps (VendorID, StepID, EventFollowupID, IsFollowup, DateCompleted) VALUES ('1221', 1221, 12211, 'N', '2026-12-19')")
        ' Date.MinValue to Date.MaxValue covers every completion date, and the service is called
        ' directly rather than through the agent.
        Dim steps = ServiceInstance.VendorServices().GetCompletedVendorCertificationSteps("1221", Date.MinValue, Date.MaxValue).Tables(0)

        ' Column 0 holds the step ID, and column 2 must be non-null for the seeded step.
        Assert.False(IsDBNull(steps.Rows.Cast(Of DataRow)().Single(Function(r) CInt(r(0)) = 1221)(2)))
    End Sub

End Class

''' <summary>The vendor application's peer group step (064 CtlPeerGroupSelection) through the agent offline.</summary>
Public Class VendorPeerGroupProcedureJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        ' Runs before each test, so the agent below reads this server's database.
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub APeerGroupsVendorCountIsItsThirdColumn()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO PEERGROUP (PEERGROUP, DESCRIPTION) VALUES (113, 'Issue group')")
        helper.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, PEERGROUP) VALUES ('1134', 'Group One', '3', 113), ('1135', 'Group Two', '3', 113)")
        ' Only VendorId is set on the application passed in.
        Dim groups = New VendorServicesAgent().GetPeerGroupMatchingPercentage(New Vendor_App With {.VendorId = "1134"}).Tables(0)

        ' Two vendors were seeded into group 113, so column index 2 of that group's single row
        ' should read 2.
        Assert.Equal(2, CInt(groups.Rows.Cast(Of DataRow)().Single(Function(r) CInt(r(0)) = 113).Item(2)))
    End Sub

End Class
