' Checks the data behind the clinic, state and caseload reports. Each test writes its own rows
' through Exec and the AddHousehold and AddMember helpers, then calls the manager or service agent
' that the report uses. It flattens every returned item into a string, so one assertion covers all
' of its fields. Through IClassFixture the tests of this class share one StandInServer instance,
' so rows from other tests can come back too, and a test filters on its own ids or sorts before
' comparing. The Class Attendance window test drives the form itself instead, answering its
' message box from a timer.
Imports WIC.ServiceAgents

''' <summary>
''' P8 clinic/state reports and P9 Assigned Caseload: the views they read (db/schema.sql) over the rows the
''' windows write, through the managers the reports call (Client Summary by Service Type, How Clients Heard, Pending
''' Certifications, Class Attendance, No-Show, Formula Compliance; the agency caseloads).
''' </summary>
Public Class ReportViewJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub ClientSummaryCountsTheDaysInitialAndSubsequentCertificationsAndPickups()
        AddHousehold("65000001")
        AddMember("65000011", "65000001", "Ana", Today.AddYears(-25), "P", 6511, Today.AddMonths(6))
        AddMember("65000012", "65000001", "Eva", Today.AddYears(-3), "C", 6513, Today.AddMonths(6))
        ' Ana's only certification, 6511, starts today, so it counts as initial under P priority
        ' 1. Eva already had 6512 from January 2025, so her certification 6513, starting today,
        ' counts as subsequent under C priority 3. The {0} and {1} placeholders take Today and six
        ' months on.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, AGENCYID, SERVICESITEID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTWICSTATUS, CERTASSIGNEDPRIORITY) VALUES (6511, '65000011', '010', '011', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', 'P', '1'), (6512, '65000012', '010', '011', '2025-01-02', '2025-01-02', '2025-12-31', 'C', '3'), (6513, '65000012', '010', '011', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', 'C', '3')", Today, Today.AddMonths(6))
        ' These are two food instrument sets issued to Ana now. The expected result still shows a
        ' pickup count of 1 for P/1. No food prescription change is written, so that count stays
        ' 0.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, ISSUEDDATE) VALUES (6511, '65000011', '010', '011', 'P', '1', '{0:yyyy-MM-dd HH:mm}'), (6512, '65000011', '010', '011', 'P', '1', '{0:yyyy-MM-dd HH:mm}')", Now)

        ' The range is today to today for clinic 011 of agency 010, so 6512, dated January 2025,
        ' falls outside it.
        Dim items = Instance.ParticipantServicesAgent().GetClientSummaryByServiceType("010", {"011"}, Today, Today).Cast(Of WIC.Participant.ClientSummaryListItem)()

        ' Each item becomes status/priority:initial,subsequent,prescription changes,pickups, so
        ' C/3 reads 0,1,0,0 and P/1 reads 1,0,0,1. The strings are sorted, so the order the agent
        ' returns does not matter.
        Assert.Equal({"C/3:0,1,0,0", "P/1:1,0,0,1"}, items.Select(Function(i) i.WicStatus & "/" & i.CertAssignedPriority & ":" & i.InitCertificationCount & "," & i.SubSeqCertificationCount & "," & i.FoodPresChangeCount & "," & i.CheckPickupCount).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub HowHeardCountsTheApplicantsByTheirHouseholdsAnswer()
        AddHousehold("65000002")
        AddMember("65000021", "65000002", "Ida", Today.AddYears(-30), "P")
        AddMember("65000022", "65000002", "Ola", Today.AddMonths(-2), "I")
        ' Both members of the household get the same application date, which the one-day range
        ' below selects, so the household's answer counts 2 applicants.
        Exec("UPDATE MEMBER SET APPLICATIONDATE = '2025-03-04' WHERE HOUSEHOLDID = '65000002'")

        ' VB date literals are month first, so #3/4/2025# is the 4 March 2025 written above.
        Dim items = Instance.ParticipantServicesAgent().GetReferringAgencies("010", "011", #3/4/2025#, #3/4/2025#).Cast(Of WIC.Participant.ReferringAgencyListItem)()

        Assert.Equal({"Central Clinic:Friend or relative:2"}, items.Select(Function(i) i.ClinicName & ":" & i.HowHeardAboutWic & ":" & i.Quantity))
    End Sub

    <Fact>
    Public Sub PendingCertificationsListTheMemberWithHerNextAppointment()
        AddHousehold("65000003")
        AddMember("65000031", "65000003", "Una", Today.AddYears(-28), "P")
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, AGENCYID, SERVICESITEID, CERTSTARTDATE, CERTWICSTATUS) VALUES (6531, '65000031', '010', '011', '{0:yyyy-MM-dd}', 'P')", Today)
        Exec("UPDATE MEMBER SET PENDINGCERTIFICATIONID = 6531 WHERE STATEWICID = '65000031'")
        ' The second appointment inserted, three days ahead, is earlier than the first, nine days
        ' ahead. The earlier one is expected as her next appointment, so the choice follows the
        ' date, not the insertion order.
        Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, STATEWICID, HOUSEHOLDID) VALUES (6531, '010', '011', '{0:yyyy-MM-dd}', '0900', '65000031', '65000003'), (6532, '010', '011', '{1:yyyy-MM-dd}', '0900', '65000031', '65000003')", Today.AddDays(9), Today.AddDays(3))

        Dim items = Instance.ParticipantServicesAgent().GetPendingCertificationListItems({"011"}, "010").Cast(Of WIC.Participant.PendingCertificationListItem)()

        ' The Where keeps only this household, because pending members written by other tests for
        ' site 011 can also be listed. The last name, clinic name and address are not set in this
        ' method, so they come from rows written elsewhere.
        Assert.Equal({"Una Lee:" & Today.AddDays(3).ToShortDateString() & ":Central Clinic:5 Elm Street"}, items.Where(Function(i) i.HouseholdId = "65000003").Select(Function(i) i.FirstName & " " & i.LastName & ":" & i.AppointmentDate.ToShortDateString() & ":" & i.ServiceSiteName & ":" & i.Address))
    End Sub

    <Fact>
    Public Sub ClassAttendanceListsEachEnrolmentOfTheAgencysClasses()
        Dim day As Date = Today.AddDays(-20)
        AddHousehold("65000004")
        AddMember("65000041", "65000004", "Mia", Today.AddYears(-25), "P")
        AddMember("65000042", "65000004", "Zoe", Today.AddYears(-2), "C")
        Exec("INSERT INTO CLASSSCHEDULE (CLASSSCHEDULEID, AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, CLASSTYPEID, CLASSDATE, CLASSTIME, DURATION, LANGUAGE, SEATAVAILABLE, SEATSFILLED, RESOURCECOLUMN) VALUES (6541, '010', '011', 2, 1, '{0:yyyy-MM-dd}', '1000', 45, '3', 10, 2, 1)", day)
        ' Mia's enrolment was kept (Y) and Zoe's was not (N). Both must still be listed, each with
        ' its flag as written.
        Exec("INSERT INTO CLASSENROLLMENT (ENROLLMENTID, STATEWICID, CLASSSCHEDULEID, HOUSEHOLDID, ENROLLMENTKEPT) VALUES (6541, '65000041', 6541, '65000004', 'Y'), (6542, '65000042', 6541, '65000004', 'N')")

        ' From and To are both the class's own day, twenty days back.
        Dim items = New WIC.Calendar.CalendarManager().GetClassAttendance("010", day, day).Cast(Of WIC.Calendar.ClassAttendanceListItem)()

        ' The items are compared in the order returned, Mia before Zoe, without sorting.
        Assert.Equal({"Mia Lee:Healthy eating:Nutritionist:Central Clinic:Y", "Zoe Lee:Healthy eating:Nutritionist:Central Clinic:N"}, items.Select(Function(i) i.MemberName & ":" & i.Topic & ":" & i.ResourceName & ":" & i.Clinicname & ":" & i.EnrollmentKept))
    End Sub

    ''' <summary>P8 Class Attendance Report, a To date before the From date: the message names the From date (w65g's walk: "...
    ''' cannot be earlier than {Control Label}.").</summary>
    <Fact>
    Public Sub ClassAttendanceToBeforeFromIsToldAgainstTheFromDate()
        Dim shown As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread's message loop, and that loop keeps running
        ' while a modal form is shown. Each tick can therefore find and close the box that
        ' PerformClick opens, instead of the test blocking on it.
        Using answer As New System.Windows.Forms.Timer With {.Interval = 100}, dialog As New WIC.Windows.Calendar.frmGenerateClassAttendance()
            AddHandler answer.Tick, Sub()
                                        For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                            ' The message is read from the box's private
                                            ' msgbox_text field by reflection. If that field did
                                            ' not exist, GetField would return Nothing and this
                                            ' line would throw.
                                            shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                            ' Setting DialogResult ends the modal form, which
                                            ' hands control back to the OK handler.
                                            box.DialogResult = System.Windows.Forms.DialogResult.OK
                                        Next
                                    End Sub
            answer.Start()
            dialog.Show()
            ' CallByName sets Value late-bound, so the test needs no reference to the date
            ' control's type. From becomes today and To sixteen days earlier, which puts To before
            ' From.
            CallByName(dialog.Controls.Find("uccFrom", True)(0), "Value", CallType.Let, Today)
            CallByName(dialog.Controls.Find("uccTo", True)(0), "Value", CallType.Let, Today.AddDays(-16))
            ' PerformClick runs the OK handler synchronously, and the timer answers any box it
            ' shows before the call returns.
            CType(dialog.Controls.Find("btnOK", True)(0), System.Windows.Forms.Button).PerformClick()
        End Using
        ' Assert.Single fails if no box, or more than one, was shown. Trim drops padding around
        ' the stored text.
        Assert.Equal("The To date cannot be earlier than the From date.", Assert.Single(shown).Trim())
    End Sub

    <Fact>
    Public Sub NoShowCountsTheDaysAppointmentsKeptAndMissedByTheHour()
        Dim day As Date = Today.AddDays(-15)
        ' Site 011 gets a kept 09:00, a missed 09:30 and a 10:00 with no answer. Site 012 gets
        ' another 10:00 that the site filter must leave out.
        Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTKEPT) VALUES (6551, '010', '011', '{0:yyyy-MM-dd}', '0900', 'Y'), (6552, '010', '011', '{0:yyyy-MM-dd}', '0930', 'N'), (6553, '010', '011', '{0:yyyy-MM-dd}', '1000', NULL), (6554, '010', '012', '{0:yyyy-MM-dd}', '1000', NULL)", day)

        Dim items = New WIC.Calendar.CalendarManager().GetNoshowAppointments("010", day, day, "011").Cast(Of WIC.Calendar.NoShowAppointmentListItem)()

        ' Worked through: 09:00 and 09:30 fall in the 09:00 hour, giving 2 total, 1 kept and 1
        ' missed. The NULL at 10:00 counts as missed, giving 1/0/1, and site 012's row adds
        ' nothing.
        Assert.Equal({"Central Clinic 09:00 2/1/1", "Central Clinic 10:00 1/0/1"}, items.Select(Function(i) i.ClinicName & " " & i.ShortTime & " " & i.TotalAppointments & "/" & i.AppointmentsKept & "/" & i.AppointmentsMissed).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub AgencyCaseloadShowsTheCaseloadAssignedToTheAgencyByCategory()
        Exec("UPDATE ASSIGNEDCASELOAD SET TOTALASSIGNEDCASELOAD = 300 WHERE AGENCYID = '010'")
        ' Each status gets a distinct count, so the assertion shows which column each lands in. P
        ' 50 is pregnant, C 120 child, I 80 infant and N 20 non-breastfeeding, and any other
        ' status gives 30 for breastfeeding.
        Exec("UPDATE STATUSASSIGNEDCASELOAD SET ASSIGNEDCASELOAD = CASE WICSTATUS WHEN 'P' THEN 50 WHEN 'C' THEN 120 WHEN 'I' THEN 80 WHEN 'N' THEN 20 ELSE 30 END WHERE AGENCYID = '010'")

        ' String.Empty still returns agency 010's row, which the Where below picks out. Single
        ' fails on zero rows or on several.
        Dim items = New WIC.Participant.ParticipantManager().GetAgencyCaseLoadListItems(String.Empty).Cast(Of WIC.CaseloadMgmt.AgencyCaseLoadListItem)()

        Assert.Equal("Central Agency 300 50 120 80 20 30", items.Where(Function(i) i.AgencyId = "010").Select(Function(i) String.Join(" ", i.AgencyName, i.CaseLoadTotalAssigned, i.CaseLoadPregnant, i.CaseLoadChild, i.CaseLoadInfant, i.CaseLoadNonBreastFeeding, i.CaseLoadBreastFeeding)).Single())
    End Sub

    <Fact>
    Public Sub FormulaComplianceCountsTheMonthsParticipantsByFormulaKind()
        ' All rows are in month 202511. Participant 65000071 has two rows of one formula kind (C,
        ' M, P), and 65000072 has one row of another (N, S, R). 65000073 has one row of a third
        ' kind (S, M, C), voided within the month.
        Exec("INSERT INTO PARTICIPANTFORMULA (PARTICIPATIONCYM, STATEWICID, SERIALNO, FOODINSTRUMENTID, FOODPRESCRIPTIONITEM, AGENCYID, SERVICESITEID, WICSTATUS, FORMULATYPE, FORMULATIONBASE, FORMULATIONFORMAT, VOIDEDDATE) VALUES (202511, '65000071', 1, 1, 1, '010', '011', 'I', 'C', 'M', 'P', NULL), (202511, '65000071', 2, 2, 1, '010', '011', 'I', 'C', 'M', 'P', NULL), (202511, '65000072', 3, 3, 1, '010', '011', 'I', 'N', 'S', 'R', NULL), (202511, '65000073', 4, 4, 1, '010', '011', 'I', 'S', 'M', 'C', '2025-11-03')")

        ' The month comes before the year in this call.
        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetFormulaComplianceReportItems(11, 2025).Cast(Of WIC.CaseloadMgmt.FormulaComplianceListItem)()

        ' In the expected 1 1 0, 65000071 counts once despite its two rows and 65000072 counts
        ' once. The voided row of 65000073 adds nothing.
        Assert.Equal({"I Central Clinic 1 1 0"}, items.Select(Function(i) String.Join(" ", i.WicStatus, i.ServiceSiteName, i.CountContMilkPow, i.CountNContReadySoy, i.CountMilkSpecialCont)))
    End Sub
End Class
