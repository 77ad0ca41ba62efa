' Saves vendor events and follow-ups through VendorServices, with requests and replies carried as
' XML by Translator, then reads each back by the event's or follow-up's id, or straight from the
' central database. Some tests build the vendor windows themselves, fill their controls by name,
' press OK or call private handlers by reflection, then reopen them in view mode. Find locates a
' control anywhere inside a form. BoxesClosed runs such a window job while a timer closes and
' counts message boxes. Window tests log on with LoginAutomatically, and most also load
' permissions, before any window is created. Most tests seed their own vendor and event rows
' first.
Imports System.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' The VendorFolder Event Log's telephone calls, trainings, disqualification and collection (064 windows), saved
''' online as their windows save them and read back as Details reads them: by the event's or follow-up's id.
''' </summary>
Public Class VendorEventDetailsJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' The fixture instance that xUnit shares across this class's tests.
    ''' </summary>
    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' Runs before every test, because xUnit creates a new instance of the class for each one.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>VF2 Telephone Call > OK twice (frmTelephoneCall): each call, with a Call Type of its list, is read back by its event's id.</summary>
    <Fact>
    Public Sub TwoTelephoneCallsAreReadBackByTheirEvents()
        ' Takes the ExternalID of the last TelephoneCallType entry; Last throws on an empty list,
        ' so the dictionary must hold at least one call type.
        Dim callType = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TelephoneCallType, True, False).Cast(Of WIC.LocalCache.DictionaryListItem)().Last().ExternalID
        ' Two calls saved one after the other each get their own event, so reading each by its own
        ' EventId shows that the second did not overwrite the first.
        Dim first = SaveCall("Asked for price list", callType), second = SaveCall("Training reminder", callType)

        Assert.Equal("Asked for price list", ReadCall(first.EventId).Comments)
        Assert.Equal("Training reminder", ReadCall(second.EventId).Comments)
        ' The Call Type picked from the dictionary comes back unchanged with the call.
        Assert.Equal(callType, ReadCall(second.EventId).Type)
    End Sub

    ''' <summary>VF2 Annual Training Scheduled > OK (frmScheduledTrainingDate): Details reads the training date by the event's id.</summary>
    <Fact>
    Public Sub AScheduledTrainingIsReadBackByItsEvent()
        ' toXML writes into its second argument, as the Translator round-trip test shows, so
        ' request starts empty and is filled by the next line.
        Dim request As String = String.Empty, saved As New VendorEvent, read As New TrainingScheduledItem
        Call New Translator().toXML(New TrainingScheduledItem With {.TrainingType = CStr(TrainingTypeEnum.Training), .EventDate = Date.Today, .Description = "Annual Training Scheduled", .EventType = "40", .VendorId = "792", .ScheduledDate = #1/20/2027#}, request)
        ' The save replies with the saved event as XML, and its EventId is the key that Details
        ' reads the training by.
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveScheduledTraining(request), saved)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetTrainingScheduledByEventID("792", saved.EventId), read)

        Assert.Equal(#1/20/2027#, read.ScheduledDate)
    End Sub

    ''' <summary>VF2 Annual Training Attended under a scheduled training (frmTrainingAttendedDate): read back by its follow-up's id.</summary>
    <Fact>
    Public Sub AnAttendedTrainingIsReadBackByItsFollowup()
        Dim request As String = String.Empty, saved As New FollowupActivity, read As New TrainingAttendedItem
        ' Training event 7931 of type 40, the event type the scheduled training above is saved
        ' with, is the parent that the attended entry names through TrainingId with IsEvent set.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (7931, '793', '2026-12-01', 40)")
        Call New Translator().toXML(New TrainingAttendedItem With {.IsEvent = True, .TrainingId = 7931, .AttendedDate = #12/10/2026#, .Attended = True, .TrainingType = 41, .VendorId = "793"}, request)
        ' The save replies with a FollowupActivity, and its FollowUpActivityId keys the read on
        ' the next line.
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveTrainingAttended(request), saved)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetTrainingAttended(saved.FollowUpActivityId), read)

        Assert.Equal(#12/10/2026#, read.AttendedDate)
    End Sub

    ''' <summary>VF2 Disqualification > OK with Days Disqualified 90 (frmDisqualification): the days are saved and read back.</summary>
    <Fact>
    Public Sub ADisqualificationKeepsItsDaysDisqualified()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('794', 'Pine Market', '3')")
        ' Event 7941 of vendor 794 is the parent that the disqualification is saved under.
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (7941, '794', '2026-12-01', 1)")
        Dim request As String = String.Empty, saved As New EventFollowupObj, read As New TermDisqualification
        Call New Translator().toXML(New TermDisqualification With {.TerminationDate = #12/15/2026#, .BankTermDate = #12/16/2026#, .Reason = "1", .DaysDisqualified = 90, .VendorId = "794"}, request)
        ' The reply nests the new follow-up inside EventFollowupObj, so the read takes its id from
        ' saved.FollowupActivity.
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveTermDisqualificationFollowup(Date.Today, 7941, True, request, True), saved)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetTermDisqualification(saved.FollowupActivity.FollowUpActivityId), read)

        Assert.Equal(90, read.DaysDisqualified)
    End Sub

    ''' <summary>VF2 Disqualification > OK for a vendor holding a stamp (frmDisqualification): the stamp keeps the date it was issued.</summary>
    <Fact>
    Public Sub ADisqualificationKeepsTheStampsIssueDate()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS, STAMPNUMBER) VALUES ('797', 'Ash Market', '3', '0797')")
        ' Vendor 797 holds stamp 0797, issued 2024-03-01; that issue date is what the test checks
        ' afterwards.
        central.ExecuteNonQuery("INSERT INTO VENDORSTAMP (STAMPNUMBER, VENDORID, ISSUEDDATE) VALUES ('0797', '797', '2024-03-01')")
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (7971, '797', '2026-12-01', 1)")
        Dim request As String = String.Empty
        Call New Translator().toXML(New TermDisqualification With {.TerminationDate = #12/15/2026#, .BankTermDate = #12/16/2026#, .Reason = "1", .VendorId = "797"}, request)
        ServiceInstance.VendorServices().SaveTermDisqualificationFollowup(Date.Today, 7971, True, request, True)

        ' The stamp row is read straight from the database, and its ISSUEDDATE must still be
        ' 2024-03-01 after the disqualification.
        Assert.Equal(#3/1/2024#, CDate(mServices.NewCentralHelper().ExecuteScalar("SELECT ISSUEDDATE FROM VENDORSTAMP WHERE STAMPNUMBER = '0797'")))
    End Sub

    ''' <summary>VF2 Collection under a Claim (frmCollection): the window opens with its summary and entry fields, OK saves
    ''' the check under the follow-up's id, and Details shows it.</summary>
    <Fact>
    Public Sub ACollectionUnderAClaimIsSavedAndShown()
        ' Logs on and loads permissions before any window is built, as the other window tests here
        ' do.
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim claimXml As String = String.Empty, claim As New VendorEvent, occurrence As Occurence = Nothing
        ' A 250 claim for vendor 101 is saved as a Claim event, and its EventId becomes the
        ' collection's parent below.
        Call New Translator().toXML(New VendorClaim With {.VendorID = "101", .ClaimDate = Date.Today, .ClaimAssessed = 250D, .StaffMember = "CLINIC1", .ClaimReason = "1", .Note = "Overcharge"}, claimXml)
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveClaim(Date.Today, "Claim", claimXml), claim)
        Dim info = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        Dim shown As Object = Nothing
        ' BoxesClosed counts the message boxes shown during the add and the view; 0 means neither
        ' step raised one.
        Assert.Equal(0, BoxesClosed(Sub()
                                        Using window As New WIC.Windows.Vendor.frmCollection(info, #1/1/2000#, #12/31/2099#, Nothing, claim)
                                            ' Occurence and Mode are set before Show, and ParentID
                                            ' with ParentIsAnEvent ties the new collection to the
                                            ' claim event.
                                            window.Occurence = New FollowupActivity With {.VendorId = "101", .Type = FollowupActivitiesTypeEnum.Collection, .StartDate = Date.Today, .ParentID = claim.EventId, .ParentIsAnEvent = True}
                                            window.Mode = WIC.Windows.Common.FormModeTypeEnum.Add
                                            Assert.True(window.CheckPreConditionsOK())
                                            window.Show()
                                            ' Each named entry control gets its value through late
                                            ' binding on CObj(...).Value, which needs Option
                                            ' Strict Off; the check amount 250 equals the claim
                                            ' assessed.
                                            For Each entry In {Tuple.Create("uccOriginalMonitoringDate", CObj(Date.Today)), Tuple.Create("umeCheckNumber", CObj("5521")), Tuple.Create("uccCheckDate", CObj(Date.Today)), Tuple.Create("umeCheckAmount", CObj(250D)), Tuple.Create("uccDateCheckReceived", CObj(Date.Today))}
                                                CObj(Find(Of Control)(window, entry.Item1)).Value = entry.Item2
                                            Next
                                            ' PerformClick runs the OK handler the way a user's
                                            ' click would; it is expected to save and to leave the
                                            ' saved follow-up in window.Occurence.
                                            Find(Of Button)(window, "btnOK").PerformClick()
                                            ' Taken before the Using block disposes the window,
                                            ' because the view window below is opened with this
                                            ' occurrence.
                                            occurrence = window.Occurence
                                        End Using
                                        ' A second window in ViewMode with the saved occurrence
                                        ' shows what Details would show, and shown keeps its check
                                        ' number.
                                        Using details As New WIC.Windows.Vendor.frmCollection(info, #1/1/2000#, #12/31/2099#, Nothing, claim)
                                            details.Occurence = occurrence
                                            details.Mode = WIC.Windows.Common.FormModeTypeEnum.ViewMode
                                            details.Show()
                                            shown = CObj(Find(Of Control)(details, "umeCheckNumber")).Value
                                        End Using
                                    End Sub))
        Assert.Equal("5521", CStr(shown))
        ' The occurrence's OccurenceID is the COLLECTIONID of the saved check row.
        Assert.Equal(250D, CDec(mServices.NewCentralHelper().ExecuteScalar("SELECT CHECKAMOUNT FROM VENDORCOLLECTION WHERE COLLECTIONID = " & occurrence.OccurenceID)))
    End Sub

    ''' <summary>VF2 Collection added below an event with no summary rows (frmCollection): Down and Up in the empty summary
    ''' grid throw nothing.</summary>
    <Fact>
    Public Sub DownAndUpInAnEmptyCollectionSummaryThrowNothing()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim info = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        Dim thrown As Exception = Nothing
        ' The count is ignored here: only an exception from the key handler fails this test.
        BoxesClosed(Sub()
                        ' The parent VendorEvent carries no event id and the occurrence has no
                        ' ParentID, so the summary grid opens with no rows.
                        Using window As New WIC.Windows.Vendor.frmCollection(info, #1/1/2000#, #12/31/2099#, Nothing, New VendorEvent With {.VendorId = "101"})
                            window.Occurence = New FollowupActivity With {.VendorId = "101", .Type = FollowupActivitiesTypeEnum.Collection, .StartDate = Date.Today}
                            window.Mode = WIC.Windows.Common.FormModeTypeEnum.Add
                            window.Show()
                            Dim grid = Find(Of DataGridView)(window, "dgvSummary")
                            For Each key In {Keys.Down, Keys.Up}
                                ' The private handler is called by reflection with the grid as
                                ' sender, so any exception arrives wrapped in
                                ' TargetInvocationException. If(thrown, ...) evaluates its second
                                ' part only while thrown is Nothing, so once Down throws, Up is
                                ' not run and the first exception is kept.
                                thrown = If(thrown, Record.Exception(Sub() GetType(WIC.Windows.Vendor.frmCollection).GetMethod("dgvSummary_PreviewKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(window, {grid, New PreviewKeyDownEventArgs(key)})))
                            Next
                        End Using
                    End Sub)

        ' Nothing was recorded, so neither Down nor Up threw.
        Assert.Null(thrown)
    End Sub

    ''' <summary>VF2 Probation > OK with two reasons (frmProbation), then Details: the reasons grid lists both.</summary>
    <Fact>
    Public Sub AProbationsDetailsListItsReasons()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('795', 'Elm Market', '3')")
        Dim request As String = String.Empty, saved As New FollowupActivity, rows As Integer = -1
        ' Reasons must be given a collection before reasons can be added to it.
        Dim probation As New Probation With {.VendorId = "795", .StartDate = Date.Today, .EndDate = #6/17/2027#, .Reasons = New ProbationReasons}
        probation.Reasons.Add(New ProbationReason With {.VendorId = "795", .ReasonCode = "1"})
        probation.Reasons.Add(New ProbationReason With {.VendorId = "795", .ReasonCode = "2"})
        Call New Translator().toXML(probation, request)
        ' Passes 0 where the other follow-up saves pass a parent event's id, and the reply's
        ' follow-up is what Details opens with.
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveProbation(Date.Today, 0, True, request), saved)
        Dim info = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("795"), GetType(VendorInfo)), VendorInfo)
        Using details As New WIC.Windows.Vendor.frmProbation(info)
            details.Occurence = saved
            details.Mode = WIC.Windows.Common.FormModeTypeEnum.ViewMode
            details.Show()
            ' Finds the grpReasons group at any depth, then the single DataGrid directly inside
            ' it; rows starts at -1, so it cannot read 2 unless this line runs.
            rows = details.Controls.Find("grpReasons", True).Single().Controls.OfType(Of DataGrid)().Single().VisibleRowCount
        End Using
        Assert.Equal(2, rows)
    End Sub

    ''' <summary>VF2 Violation Found > OK with the sanction points left blank (064 frmViolation): the violation is saved (it
    ''' stopped on a format error).</summary>
    <Fact>
    Public Sub AViolationWithBlankPointsIsSaved()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('798', 'Oak Market', '3')")
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (7981, '798', '2026-12-01', 11)")
        Dim shown As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread only while messages are being pumped, such
        ' as inside a modal dialog's loop. Each tick records the captions of modal forms and
        ' answers them with OK.
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    ' ToList copies the open forms first, because setting
                                    ' DialogResult closes a modal form and takes it out of
                                    ' OpenForms during the loop.
                                    For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                        shown.Add(box.Text)
                                        box.DialogResult = System.Windows.Forms.DialogResult.OK
                                    Next
                                End Sub
        answer.Start()
        Using form As New WIC.Windows.Vendor.frmViolation(Nothing)
            ' Parent event 7981 of type 11 is the event the violation is added under.
            form.Occurence = New FollowupActivity With {.VendorId = "798", .StartDate = Date.Today, .ParentID = 7981, .ParentIsAnEvent = True}
            form.Mode = WIC.Windows.Common.FormModeTypeEnum.Add
            form.Show()
            CObj(form.Controls.Find("uccDateOccurred", True).Single()).Value = Date.Today
            CObj(form.Controls.Find("uccDateIdentified", True).Single()).Value = Date.Today
            ' SelectedIndex 0 takes the first entry, so both lists must hold at least one item
            ' when the form is shown.
            CType(form.Controls.Find("cboViolationType", True).Single(), System.Windows.Forms.ComboBox).SelectedIndex = 0
            CType(form.Controls.Find("cboStaffMember", True).Single(), System.Windows.Forms.ComboBox).SelectedIndex = 0
            form.Controls.Find("txtSourceOfViolation", True).Single().Text = "Compliance buy"
            ' The blank points are the case under test.
            form.Controls.Find("txtNumberOfPoints", True).Single().Text = ""
            ' Calls the private OK handler directly, with no sender, instead of clicking the
            ' button.
            form.GetType().GetMethod("btnOK_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, New Object() {Nothing, EventArgs.Empty})
        End Using
        answer.Stop()

        ' No modal dialog appeared while saving, and the next check finds exactly one VIOLATION
        ' row for vendor 798.
        Assert.Empty(shown)
        Assert.Equal(1L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM VIOLATION WHERE VENDORID = '798'")))
    End Sub

    ''' <summary>VF2 Waiting List on an applicant (ctlEvents): the follow-up keeps the prior status, the vendor is put on the Waiting List; Delete puts it back.</summary>
    <Fact>
    Public Sub AWaitingListKeepsTheApplicantsPriorStatus()
        Dim central = mServices.NewCentralHelper()
        ' Vendor 796 starts with status '1', the value the waiting list must keep as its prior
        ' status.
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, CURRENTSTATUS) VALUES ('796', 'Birch Market', '1')")
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (7961, '796', '2026-12-01', 1)")
        Dim saved As New FollowupActivity
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveWaitingList(Date.Today, 7961, True, "796"), saved)

        ' The waiting-list row is keyed by the follow-up's id and holds the vendor's status from
        ' before the save.
        Assert.Equal("1", CStr(central.ExecuteScalar("SELECT PRIORSTATUS FROM VENDORWAITINGLIST WHERE WAITINGLISTID = " & saved.FollowUpActivityId)))
        ' Saving the waiting list moves the vendor to status '2'.
        Assert.Equal("2", CStr(central.ExecuteScalar("SELECT CURRENTSTATUS FROM VENDOR WHERE VENDORID = '796'")))
        ' Deleting the follow-up under event 7961 is expected to bring the vendor back to '1', the
        ' prior status recorded.
        ServiceInstance.VendorServices().DeleteEventFollowup(saved.FollowUpActivityId, False, True, 7961)
        Assert.Equal("1", CStr(central.ExecuteScalar("SELECT CURRENTSTATUS FROM VENDOR WHERE VENDORID = '796'")))
    End Sub

    ''' <summary>VF2 Delete > Yes on an Inventory Audit first visit (its second visit below it), a Scheduled Monitoring
    ''' Visit, a Document and a Compliance Investigation: each event goes with its follow-ups and its type's rows.</summary>
    <Fact>
    Public Sub EventsDeletedTakeTheirFollowupsAndTheirTypesRows()
        Dim central = mServices.NewCentralHelper()
        ' Four events of types 53, 55, 57 and 68 belong to vendor 830. Follow-up 8302 hangs under
        ' 8301 through EVENTRELATIONSHIP and carries the second-visit audit. The entry insert
        ' selects one row per audit, giving two entries. The schedule, image and investigation
        ' rows are keyed by events 8303, 8304 and 8305.
        For Each statement In {"INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (8301, '830', '2026-12-01', 53), (8303, '830', '2026-12-01', 55), (8304, '830', '2026-12-01', 57), (8305, '830', '2026-12-01', 68)",
                         "INSERT INTO FOLLOWUPACTIVITY (FOLLOWUPACTIVITYID, VENDORID, STARTDATE, TYPE) VALUES (8302, '830', '2026-12-02', 53)",
                         "INSERT INTO EVENTRELATIONSHIP (EVENTID, FOLLOWUPACTIVITYID) VALUES (8301, 8302)",
                         "INSERT INTO InvAudit (FirstVisit, EventID, VENDORID) VALUES ('Y', 8301, '830'), ('N', 8302, '830')",
                         "INSERT INTO InvAuditEntry (InvAuditID, DistributionItemID, ShelfCnt) SELECT InvAuditID, 201, 5 FROM InvAudit WHERE VENDORID = '830'",
                         "INSERT INTO MONITORINGVISITSCHEDULE (SCHEDULEID, VENDORID, EVENTTYPEID) VALUES (8303, '830', 55)",
                         "INSERT INTO VENDORIMAGE (VendorId, ADDEDDTTM, OCCURENCEID) VALUES ('830', '2026-12-01 10:00:00', 8304)",
                         "INSERT INTO VendorInvestigation (VendorInvestigationID, VendorID) VALUES (8305, '830')",
                         "INSERT INTO VendorInvestigationReferrals (VendorInvestigationID, ReferredTo) VALUES (8305, 'State police')"}
            ' Statements run in order, since later ones need earlier rows: the entry insert reads
            ' InvAuditID from the audits inserted just before it.
            central.ExecuteNonQuery(statement)
        Next

        For Each eventId In {8301, 8303, 8304, 8305}
            ' Each event is deleted alone through the agent, passing 0 as the last argument where
            ' the waiting-list delete passed its parent event.
            Instance.VendorServicesAgent.DeleteEventFollowup(eventId, True, True, 0)
        Next

        ' One scalar adds nine counts, so 0 means every seeded row is gone. That includes the
        ' second-visit audit and its entry, which are reached only through follow-up 8302.
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT (SELECT COUNT(*) FROM EVENT WHERE VENDORID = '830') + (SELECT COUNT(*) FROM FOLLOWUPACTIVITY WHERE VENDORID = '830') + (SELECT COUNT(*) FROM EVENTRELATIONSHIP WHERE EVENTID = 8301) + (SELECT COUNT(*) FROM InvAudit WHERE VENDORID = '830') + (SELECT COUNT(*) FROM InvAuditEntry WHERE DistributionItemID = 201 AND ShelfCnt = 5) + (SELECT COUNT(*) FROM MONITORINGVISITSCHEDULE WHERE VENDORID = '830') + (SELECT COUNT(*) FROM VENDORIMAGE WHERE VendorId = '830') + (SELECT COUNT(*) FROM VendorInvestigation WHERE VendorID = '830') + (SELECT COUNT(*) FROM VendorInvestigationReferrals WHERE VendorInvestigationID = 8305)")))
    End Sub

    ''' <summary>VF2 Compliance Buy Check List > OK with a check (frmComplianceBuyCheckList), then View: the list read by its
    ''' follow-up's id holds the check.</summary>
    <Fact>
    Public Sub AComplianceBuyCheckListIsReadBackWithItsChecks()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (8311, '831', '2026-12-01', 1)")
        ' Checks must be given a collection before a check can be added.
        Dim list As New ComplianceBuyListItem With {.VendorId = "831", .Checks = New ComplianceBuyListChecks}
        list.Checks.Add(New ComplianceBuyListCheck With {.SerialNumber = "83100001"})
        Dim request As String = String.Empty, saved As New FollowupActivity, read As New ComplianceBuyListItem
        Call New Translator().toXML(list, request)
        ' Saved under event 8311, and the reply's FollowUpActivityId keys the read.
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveComplianceBuyList(Date.Today, 8311, True, request), saved)
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetComplianceBuyList(saved.FollowUpActivityId), read)

        ' The list read back holds exactly the one check, with its serial number.
        Assert.Equal({"83100001"}, read.Checks.Cast(Of ComplianceBuyListCheck)().Select(Function(check) check.SerialNumber))
    End Sub

    ''' <summary>VF2 Educational Buy > Edit (frmEducationalBuy): OK with the buy's own benefit number and a new date saves
    ''' the new date.</summary>
    <Fact>
    Public Sub AnEducationalBuyEditedWithItsOwnBenefitSavesItsNewDate()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        ' Seeds an educational-buy food instrument with serial 84100001, the number the buy below
        ' gives as its FoodInstrumentID.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO COMPLIANCEBUYFI (COMPLIANCEBUYFIID, COMPLIANCEBUYID, FoodInstrumentId, PROGRAMCODE, DeliverySystemType, SerialNo, EducationalBuy) VALUES (8411, 8411, 8411, '0', 'C', '84100001', 'Y')")
        Dim request As String = String.Empty, saved As New VendorEvent, read As New EducationalBuy
        Call New Translator().toXML(New EducationalBuy With {.VendorId = "101", .EducationalBuyDate = Date.Today, .FoodInstrumentID = 84100001, .StaffID = "clinic1", .Cashier = "Ann"}, request)
        ' Saved as an Educational Buy event; its EventId keys the reopened window and the final
        ' read.
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveEducationalBuyEvent(Date.Today, "Educational Buy", request), saved)
        Dim info = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetVendorInfo("101"), GetType(VendorInfo)), VendorInfo)
        Assert.Equal(0, BoxesClosed(Sub()
                                        Using window As New WIC.Windows.Vendor.frmEducationalBuy(info)
                                            window.Occurence = saved
                                            window.Mode = WIC.Windows.Common.FormModeTypeEnum.Edit
                                            window.Show()
                                            ' The edit changes only the date, to yesterday, and
                                            ' keeps the buy's own benefit number.
                                            CObj(Find(Of Control)(window, "uccBuyDate")).Value = Date.Today.AddDays(-1)
                                            ' The first staff entry is chosen, so the list must
                                            ' not be empty.
                                            Find(Of ComboBox)(window, "cboStaffID").SelectedIndex = 0
                                            ' BoxesClosed must report 0, so OK has to save the
                                            ' edit without showing any message box.
                                            Find(Of Button)(window, "btnOK").PerformClick()
                                        End Using
                                    End Sub))
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetEducationalBuy(saved.EventId), read)

        ' .Date compares only the day, so any time the saved value carries does not matter.
        Assert.Equal(Date.Today.AddDays(-1), read.EducationalBuyDate.Date)
    End Sub

    ''' <summary>
    ''' Saves a telephone call for vendor 791 dated today and returns the saved event, whose EventId
    ''' ReadCall takes.
    ''' </summary>
    Private Shared Function SaveCall(comments As String, callType As String) As VendorEvent
        Dim request As String = String.Empty, saved As New VendorEvent
        Call New Translator().toXML(New TelephoneCall With {.VendorId = "791", .CallDate = Date.Today, .Comments = comments, .UserID = "clinic1", .Type = callType}, request)
        Call New Translator().fromXML(ServiceInstance.VendorServices().SaveTelephoneCallEvent(Date.Today, "Telephone Call", request), saved)
        Return saved
    End Function

    ''' <summary>
    ''' Fills a new TelephoneCall from the XML that GetTelephoneCall returns for the event.
    ''' </summary>
    Private Shared Function ReadCall(eventId As Integer) As TelephoneCall
        Dim read As New TelephoneCall
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetTelephoneCall(eventId), read)
        Return read
    End Function

    ''' <summary>
    ''' Controls.Find with True searches nested containers too; Single throws unless exactly one
    ''' control has the name, and CType then casts it to T.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Runs a window's job, closing each message box it shows (as its user would); gives how many there were.</summary>
    Private Shared Function BoxesClosed(job As Action) As Integer
        Dim boxes As Integer = 0
        ' This Timer is the Windows Forms one, so its Tick runs on the UI thread whenever messages
        ' are pumped, such as while a window's modal loop waits. The Using block disposes it once
        ' the job returns.
        Using user As New Timer With {.Interval = 200}
            AddHandler user.Tick, Sub()
                                      ' Counts only open forms whose type name contains
                                      ' "MessageBox"; ToArray copies them first, because Close
                                      ' removes each one from OpenForms.
                                      For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToArray()
                                          boxes += 1
                                          box.Close()
                                      Next
                                  End Sub
            user.Start()
            job()
        End Using
        Return boxes
    End Function

End Class
