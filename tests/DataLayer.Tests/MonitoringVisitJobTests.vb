' Tests the vendor monitoring-visit work end to end: a violation type's classification set in the
' reference window, a visit entered in its window, a fine taken on a visit's violation, and
' repeated saves through VendorServicesAgent. The constructor runs before every test and logs the
' program in online as the clinic user. Each test then seeds its own vendor or rows, drives a
' window or an agent call, and checks the result by querying the central database through
' mServices. Find locates a window's controls by name. BoxesClosed runs a window's work while
' closing any message boxes it raises, and returns how many it closed.
Imports System.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' A violation type given a classification in the reference utility (066 frmViolationTypes), the monitoring
''' visit of the vendor folder (064 frmMonitoringVisit) and a fine of its violations (064 frmFine), online.
''' </summary>
Public Class MonitoringVisitJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' The class fixture is built once by xUnit and handed to each test instance, so the central
    ''' database it reaches keeps rows across tests; this is why each test uses its own vendor id.
    ''' </summary>
    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' Services and the application log in as the same user, and permissions are loaded next,
        ' so that every window opened later acts under that user.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        ' The NOT EXISTS guard lets this run before every test and still leave a single class A
        ' row; its first-occurrence amount of 250 is the figure the fine test expects.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VIOLATIONCLASSIFICATION (VIOLATIONCLASSIFICATION, DESCRIPTION, FIRSTOCCURRENCEFINEAMOUNT, SUBSEQUENTPERIOD, SECONDOCCURRENCEFINEAMOUNT) " &
            "SELECT 'A', 'Class A', 250, 12, 500 WHERE NOT EXISTS (SELECT 1 FROM VIOLATIONCLASSIFICATION WHERE VIOLATIONCLASSIFICATION = 'A')")
    End Sub

    ''' <summary>U5: a type's classification picked in its cell and OK clicked at once is saved, its id kept (a type first
    ''' by its sort value, as Overcharging is on a fresh database, and used by no violation: the other tests' make
    ''' Overcharging's classification read-only).</summary>
    <Fact>
    Public Sub AClassificationPickedAndOKIsSavedUnderTheTypesId()
        ' The grid row and the final query both locate this type by description, and Single()
        ' throws if more than one row carries it.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VIOLATIONTYPE (CATEGORY, VIOLATIONTYPEID, DESCRIPTION, SANCTIONPOINTS, DAYSTOAPPLY, USEFORMULA, SORTVALUE, ACTIVE, SYSTEMDEFINED) VALUES ('Federal', '7', 'Short weights', 3, 365, 'N', 0, 'Y', 'N')")
        Using window As New WicRefUtil.frmViolationTypes With {.FormTitle = "Violation Types", .FormMode = WIC.Windows.Common.FormModeTypeEnum.Manage}
            window.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(window, "dgvViolationTypes")
            ' Single throws when no row matches or when several do, so the test fails here rather
            ' than editing the wrong type.
            grid.CurrentCell = grid("Classification", grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Description").Value) = "Short weights").Index)
            ' BeginEdit creates the cell's editing control, and the cast below assumes the
            ' Classification column edits through a ComboBox.
            grid.BeginEdit(True)
            Dim pick As ComboBox = CType(grid.EditingControl, ComboBox)
            pick.SelectedItem = "A"
            ' Assigning SelectedItem from code does not raise SelectionChangeCommitted, which a
            ' user's pick does; invoking the protected handler by reflection raises it, so the
            ' grid's handlers see a committed pick.
            GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pick, {EventArgs.Empty})
            Dim ok As Button = Find(Of Button)(window, "btnSave")
            ' Focusing OK before clicking mirrors a user's click, which takes focus away from the
            ' grid's editing cell before the save runs.
            ok.Focus()
            ok.PerformClick()
        End Using
        ' SQLite's || joins category, id and classification, so the single value shows that the
        ' category and id are unchanged and that "A" was stored.
        Assert.Equal("Federal 7 A", mServices.NewCentralHelper().ExecuteScalar("SELECT CATEGORY || ' ' || VIOLATIONTYPEID || ' ' || CLASSIFICATION FROM VIOLATIONTYPE WHERE DESCRIPTION = 'Short weights'"))
    End Sub

    ''' <summary>VF2: a monitoring visit of vendor 101 opens with no message box, shows each area's type's points and
    ''' saves both violations found.</summary>
    <Fact>
    Public Sub AMonitoringVisitShowsEachAreasPointsAndSavesEachViolationFound()
        ' The window relies on the violation types and monitor areas, so each table is read
        ' through LocalReferenceData before it opens; the returned view is discarded.
        For Each table In {WIC.LocalCache.LocalReferenceData.TableEnum.ViolationType, WIC.LocalCache.LocalReferenceData.TableEnum.MonitorArea}
            Call New WIC.LocalCache.LocalReferenceData().GetDataView(table, True)
        Next
        ' The vendor's details come back as XML and are turned into the VendorInfo object the
        ' visit window is built from.
        Dim info = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        ' Declared outside the lambda so that it can be read after the window is disposed.
        Dim points As String = Nothing
        Assert.Equal(0, BoxesClosed(Sub()
                                        Using visit As New WIC.Windows.Vendor.frmMonitoringVisit(info)
                                            ' Occurence and Mode are set before Show, so the
                                            ' window loads as a new visit event for vendor 101.
                                            visit.Occurence = New VendorEvent With {.VendorId = "101", .Type = EventsTypeEnum.MonitoringVisit, .StartDate = Date.Today, .Description = "Monitoring Visit"}
                                            visit.Mode = WIC.Windows.Common.FormModeTypeEnum.Add
                                            visit.Show()
                                            Dim areas As DataGridView = Find(Of DataGridView)(visit, "dgAreasForMonitoringTraining")
                                            points = String.Join(", ", areas.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Description").Value & " " & r.Cells("SanctionPoints").Value))
                                            ' Every area is marked with abuse noted and a
                                            ' violation found, so each area should produce one
                                            ' violation row.
                                            For Each row As DataGridViewRow In areas.Rows
                                                row.Cells("AbuseNoted").Value = True
                                                row.Cells("ViolationFound").Value = True
                                            Next
                                            ' Taking the first denial reason and the first staff
                                            ' member fills the remaining inputs before OK.
                                            Find(Of ListBox)(visit, "lstDenialReasons").SelectedIndex = 0
                                            Find(Of ComboBox)(visit, "cboVisitingStaffMember").SelectedIndex = 0
                                            Find(Of Button)(visit, "btnOK").PerformClick()
                                        End Using
                                    End Sub))
        Assert.Equal("Prices posted 2, Only WIC foods sold 4", points)
        ' The subquery sorts by type id, so group_concat yields "Federal 1 2, State 2 4": each
        ' saved violation carries its area type's category, id and points.
        Assert.Equal("Federal 1 2, State 2 4", mServices.NewCentralHelper().ExecuteScalar("SELECT group_concat(CATEGORY || ' ' || VIOLATIONTYPEID || ' ' || SANCTIONPOINTS, ', ') FROM (SELECT * FROM VIOLATION WHERE VENDORID = '101' ORDER BY VIOLATIONTYPEID)"))
    End Sub

    ''' <summary>VF2: a Fine of a monitoring visit's Overcharging violation, Overcharging of class A, saves that class's
    ''' first-occurrence amount.</summary>
    <Fact>
    Public Sub AFineOfAVisitsViolationSavesItsClasssFirstOccurrenceAmount()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('361', 'Maple Market', '3')")
        ' Classing Overcharging as A gives the fine a class whose amounts the constructor seeded.
        central.ExecuteNonQuery("UPDATE VIOLATIONTYPE SET CLASSIFICATION = 'A' WHERE DESCRIPTION = 'Overcharging'")
        Dim visit As New MonitoringVisit With {.VendorId = "361", .MonitorResourceID = 1, .VisitDate = Date.Today}
        visit.Violations.Add(New Violation With {.VendorId = "361", .Category = "Federal", .ViolationTypeCode = "1", .IdentifiedDate = Date.Today, .OccurredDate = Now, .SanctionPoints = 2})
        ' The saved event it returns supplies the EventId that the fine window is parented to, and
        ' it is also passed to that window.
        Dim saved = New VendorServicesAgent().SaveMonitoringVisitEvent(Date.Today, "Monitoring Visit", "11", visit)
        Dim info = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("361"), GetType(VendorInfo)), VendorInfo)
        ' The window reads its dollar total back in the culture the programs run in (start.sh: en_US).
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The thread's culture is kept above and restored after the window closes.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Assert.Equal(0, BoxesClosed(Sub()
                                        ' The date range reaches far to either side, so the visit
                                        ' saved today falls inside it.
                                        Using fine As New WIC.Windows.Vendor.frmFine(info, #1/1/2000#, #12/31/2099#, Nothing, saved)
                                            ' ParentIsAnEvent with ParentID set to the visit's
                                            ' EventId ties the fine to that visit.
                                            fine.Occurence = New FollowupActivity With {.VendorId = "361", .StartDate = Date.Today, .ParentID = saved.EventId, .ParentIsAnEvent = True}
                                            fine.Mode = WIC.Windows.Common.FormModeTypeEnum.Add
                                            Assert.True(fine.CheckPreConditionsOK())
                                            fine.Show()
                                            Dim events As DataGridView = Find(Of DataGridView)(fine, "dgvMonitoringEvents")
                                            ' The cell is ticked through its editing value, and
                                            ' CellContentClick is raised by reflection for row 0,
                                            ' as a user's click on the checkbox would do; the form
                                            ' then counts that event as selected.
                                            events.CurrentCell = events("SELECT", 0)
                                            CType(events.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                                            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(events, {New DataGridViewCellEventArgs(events.Columns("SELECT").Index, 0)})
                                            Find(Of ComboBox)(fine, "cboStaffMember").SelectedIndex = 0
                                            Find(Of Button)(fine, "btnOK").PerformClick()
                                        End Using
                                    End Sub))
        Threading.Thread.CurrentThread.CurrentCulture = culture
        ' "1 250" means the fine is recorded as occurrence 1 with class A's first-occurrence
        ' amount, cast to int so that decimals do not change the text.
        Assert.Equal("1 250", central.ExecuteScalar("SELECT f.OCCURRENCE || ' ' || CAST(f.FINEAMOUNT AS int) FROM VENDORFINEVIOLATIONS f JOIN VIOLATION v ON v.VIOLATIONID = f.VIOLATIONID WHERE v.VENDORID = '361'"))
    End Sub

    ''' <summary>VF2: a saved monitoring visit saved again with its violation's points changed keeps its one event, whose
    ''' total takes the change.</summary>
    <Fact>
    Public Sub AVisitSavedAgainWithAViolationsPointsChangedKeepsItsOneEventWithTheNewTotal()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('362', 'Oak Market', '3')")
        Dim visit As New MonitoringVisit With {.VendorId = "362", .MonitorResourceID = 1, .VisitDate = Date.Today}
        visit.Violations.Add(New Violation With {.VendorId = "362", .Category = "Federal", .ViolationTypeCode = "1", .IdentifiedDate = Date.Today, .OccurredDate = Now, .SanctionPoints = 2})
        Dim saved = New VendorServicesAgent().SaveMonitoringVisitEvent(Date.Today, "Monitoring Visit", "11", visit)
        Dim again As New MonitoringVisit, violation As New Violation
        ' The saved visit and its violation are reloaded from the services' XML into fresh
        ' objects, as an edit would load them.
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.VendorServices().GetMonitoringVisit(saved.EventId), again)
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.VendorServices().GetViolation(CInt(central.ExecuteScalar("SELECT VIOLATIONID FROM VIOLATION WHERE VENDORID = '362'"))), violation)
        ' The points change from 2 to 5 before the second save.
        violation.SanctionPoints = 5
        again.Violations.Add(violation)

        Call New VendorServicesAgent().SaveMonitoringVisitEvent(Date.Today, "Monitoring Visit", "11", again)

        ' "1 5" means there is still one event, and its SANCTIONPOINTS follow the new points; a
        ' duplicate event would give a count of 2.
        Assert.Equal("1 5", central.ExecuteScalar("SELECT COUNT(*) || ' ' || MAX(SANCTIONPOINTS) FROM EVENT WHERE VENDORID = '362'"))
    End Sub

    ''' <summary>VF2: a monitoring visit saved with an abuse noted in an area gives back the Abuse Noted follow-up it saved,
    ''' with its id, for the Event Log to list.</summary>
    <Fact>
    Public Sub AVisitsAbuseNotedComesBackWithItsFollowupsId()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('363', 'Cedar Market', '3')")
        Dim visit As New MonitoringVisit With {.VendorId = "363", .MonitorResourceID = 1, .VisitDate = Date.Today}
        ' The visit carries only an abuse in area "1" and no violations, so the only follow-up
        ' should be the abuse.
        visit.Abuses.Add(New Abuse With {.VendorId = "363", .MonitorAreaID = "1"})
        Dim saved = New VendorServicesAgent().SaveMonitoringVisitEvent(Date.Today, "Monitoring Visit", "11", visit)

        ' Assert.Single fails unless exactly one follow-up comes back, and it returns that
        ' follow-up.
        Dim abuseNoted = Assert.Single(saved.FollowupActivities.Cast(Of FollowupActivity)())
        Assert.Equal(FollowupActivitiesTypeEnum.AbuseNoted, CType(abuseNoted.Type, FollowupActivitiesTypeEnum))
        ' The follow-up's id must equal the ABUSEID just stored, so the Event Log can reach the
        ' saved abuse row.
        Assert.Equal(CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT ABUSEID FROM ABUSE WHERE VENDORID = '363'")), abuseNoted.FollowUpActivityId)
    End Sub

    ''' <summary>VF2: a follow-up monitoring visit saved again with a new start date keeps its one follow-up, which takes
    ''' the new date.</summary>
    <Fact>
    Public Sub AFollowupVisitSavedAgainKeepsItsOneFollowupWithTheNewDate()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('364', 'Elm Market', '3')")
        ' A visit with no violations is saved first, and its EventId becomes the parent of the
        ' follow-up visit.
        Dim visitEvent = New VendorServicesAgent().SaveMonitoringVisitEvent(Date.Today, "Monitoring Visit", "11", New MonitoringVisit With {.VendorId = "364", .MonitorResourceID = 1, .VisitDate = Date.Today})
        Dim followup = New VendorServicesAgent().SaveMonitoringVisitFollowup(Date.Today, visitEvent.EventId, True, visitEvent.EventId, "", New MonitoringVisit With {.VendorId = "364", .MonitorResourceID = 1, .VisitDate = Date.Today})
        Dim again As New MonitoringVisit
        ' The follow-up is reloaded by its FollowUpActivityId and then saved again under the same
        ' parent, with the start date one day later.
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.VendorServices().GetMonitoringVisit(followup.FollowUpActivityId), again)

        Call New VendorServicesAgent().SaveMonitoringVisitFollowup(Date.Today.AddDays(1), visitEvent.EventId, True, visitEvent.EventId, "", again)

        ' The first ten characters of the stored start date are compared as yyyy-MM-dd; a count of
        ' 1 means the second save updated the row instead of adding one.
        Assert.Equal("1 " & Date.Today.AddDays(1).ToString("yyyy-MM-dd"), central.ExecuteScalar("SELECT COUNT(*) || ' ' || substr(MAX(STARTDATE), 1, 10) FROM FOLLOWUPACTIVITY WHERE VENDORID = '364'"))
    End Sub

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        ' Find with searchAllChildren True also looks inside nested containers, and Single throws
        ' when the name is missing or repeated.
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Runs a window's job, closing each message box it shows (as its user would); gives how many there were.</summary>
    Private Shared Function BoxesClosed(job As Action) As Integer
        Dim boxes As Integer = 0
        ' A WinForms Timer ticks on this thread's message loop, so it fires while a modal box runs
        ' its own loop inside job.
        Using user As New Timer With {.Interval = 200}
            AddHandler user.Tick, Sub()
                                      ' ToArray copies the matching forms before any are closed,
                                      ' so OpenForms is not changed while it is being enumerated;
                                      ' closing a box lets the job's code continue.
                                      For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToArray()
                                          boxes += 1
                                          box.Close()
                                      Next
                                  End Sub
            user.Start()
            ' The Using block disposes the timer once job returns, which stops further ticks.
            job()
        End Using
        Return boxes
    End Function

End Class
