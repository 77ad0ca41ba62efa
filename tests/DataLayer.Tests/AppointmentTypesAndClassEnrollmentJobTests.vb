''' <summary>
''' M2/M3: the Appointment Types window (018 frmViewAppointmentTypes) finds a type in use through
''' CalendarManager.GetUpcomingAppointments over V_UpcomingAppointments; Adjust Class Schedules (018
''' frmAdjustClassSchedules) finds a class's enrollments through CalendarManager.GetClassEnrollments over V_ClassEnrollments.
''' </summary>
Public Class AppointmentTypesAndClassEnrollmentJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AnUpcomingAppointmentOfTheClinicIsListedWithItsType()
        AddHousehold("62100001")
        AddMember("62100011", "62100001", "Mia", Today.AddYears(-25), "P")
        ' One appointment nine days from today at agency 010, site 012, of type 2 on resource 1,
        ' with APPOINTMENTKEPT 'N'; the date goes in as yyyy-MM-dd text.
        Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, APPOINTMENTRESOURCEID, STATEWICID, HOUSEHOLDID, DURATION, RESOURCECOLUMN, APPOINTMENTKEPT) VALUES (6211, '010', '012', '{0:yyyy-MM-dd}', '0930', 2, 1, '62100011', '62100001', 15, 1, 'N')", Today.AddDays(9))

        ' The range runs from today to a year ahead, so the appointment nine days out falls inside
        ' it.
        Dim items = New WIC.Calendar.CalendarManager().GetUpcomingAppointments("010", "012", Today, Today.AddYears(1), 0, False).Cast(Of WIC.Calendar.AppointmentListItem)()

        ' Each item is joined into one colon-separated string, so a single equality checks all
        ' eight fields and also checks that exactly one appointment is listed.
        Assert.Equal({"2:Nutrition education:Nurse:North Clinic:0930:62100011:Lee, Mia:5555550123"},
                     items.Select(Function(a) a.AppointmentTypeId & ":" & a.TypeDescription & ":" & a.ResourceName & ":" & a.ClinicName & ":" & a.AppointmentTime & ":" & a.StateWicId & ":" & a.MemberName & ":" & a.Telephone))
    End Sub

    <Fact>
    Public Sub BothMembersEnrolledInTheClassAreListed()
        ' Class schedule 6221, twelve days out, records 2 of 10 seats filled, which matches the
        ' two enrollments added below.
        Exec("INSERT INTO CLASSSCHEDULE (CLASSSCHEDULEID, AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, CLASSTYPEID, CLASSDATE, CLASSTIME, DURATION, LANGUAGE, SEATAVAILABLE, SEATSFILLED, RESOURCECOLUMN) VALUES (6221, '010', '012', 2, 1, '{0:yyyy-MM-dd}', '1000', 60, '3', 10, 2, 1)", Today.AddDays(12))
        AddHousehold("62200001")
        AddMember("62200011", "62200001", "Mia", Today.AddYears(-25), "P")
        AddMember("62200012", "62200001", "Ava", Today.AddYears(-2), "C")
        For Each id In {"62200011", "62200012"}
            ' Each enrollment id comes from the member id's last two digits: "62200011" gives 11 +
            ' 6220 = 6231 and "62200012" gives 6232, so each member gets its own id.
            Exec("INSERT INTO CLASSENROLLMENT (ENROLLMENTID, STATEWICID, CLASSSCHEDULEID, HOUSEHOLDID, QUEUEDNOTICE, ENROLLMENTKEPT) VALUES ({0}, '{1}', 6221, '62200001', 'N', 'N')", CInt(id.Substring(6)) + 6220, id)
        Next

        Dim items = New WIC.Calendar.CalendarManager().GetClassEnrollments(6221).Cast(Of WIC.Calendar.ClassEnrollmentListItem)()

        ' The strings are sorted before comparing, so the order GetClassEnrollments returns
        ' doesn't matter; the expected list is already in that sorted order.
        Assert.Equal({"62200011:Lee:Mia:P:62200001:5555550123", "62200012:Lee:Ava:C:62200001:5555550123"},
                     items.Select(Function(e) e.StateWicId & ":" & e.LastName & ":" & e.FirstName & ":" & e.WicCategory & ":" & e.HouseholdId & ":" & e.Telephone).OrderBy(Function(s) s))
    End Sub

    ''' <summary>The Upcoming Appointments list (043 UpComingAppointments) asked for one resource's high-risk members holds
    ''' those appointments only.</summary>
    <Fact>
    Public Sub TheUpcomingAppointmentsOfOneResourcesHighRiskMembersAreTheirsOnly()
        AddHousehold("62300001")
        AddMember("62300011", "62300001", "Mia", Today.AddYears(-25), "P")
        AddMember("62300012", "62300001", "Ava", Today.AddYears(-2), "C")
        Exec("UPDATE MEMBER SET HIGHRISK = 'Y' WHERE STATEWICID = '62300011'")
        ' Mia is on resources 1 and 2 and Ava on resource 2 only. Asking for resource 2 and
        ' high-risk members drops 6231 (resource 1) and 6233 (Ava isn't high risk), leaving only
        ' 6232.
        For Each a In {New With {.Id = 6231, .Wic = "62300011", .Resource = 1}, New With {.Id = 6232, .Wic = "62300011", .Resource = 2}, New With {.Id = 6233, .Wic = "62300012", .Resource = 2}}
            Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, APPOINTMENTRESOURCEID, STATEWICID, HOUSEHOLDID, DURATION, RESOURCECOLUMN, APPOINTMENTKEPT) VALUES ({0}, '010', '012', '{1:yyyy-MM-dd}', '0930', 2, {2}, '{3}', '62300001', 15, 1, 'N')", a.Id, Today.AddDays(23), a.Resource, a.Wic)
        Next

        ' The start and end dates are both the appointments' own day, so the range covers exactly
        ' that day.
        Dim ds = New WIC.Calendar.UpComingAppointments(New WIC.Calendar.dsUpComingApp()).LoadUpcomingAppointments("010", "012", Today.AddDays(23), Today.AddDays(23), 2, True)

        Assert.Equal({"62300011:2"}, ds.UpComingApp.Select(Function(r) r.StateWicID & ":" & r.AppointmentResourceID))
    End Sub
End Class
