Imports System.Reflection
Imports WIC.Shared.Security

''' <summary>The scheduling window's choice of a resource column for a new appointment (005
''' frmAppointmentScheduling.GetResourceColumn) over the day's appointments in the clinic's database.</summary>
Public Class AppointmentSchedulingTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    Private Sub AddAppointment(id As Integer, time As String, duration As Integer, column As Integer)
        mServer.NewHelper().ExecuteNonQuery(String.Format("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, APPOINTMENTRESOURCEID, STATEWICID, HOUSEHOLDID, DURATION, RESOURCECOLUMN) VALUES ({0}, '010', '011', '{1:MM/dd/yyyy}', '{2}', 1, 1, '10000001', '20000001', {3}, {4})", id, Today, time, duration, column))
    End Sub

    Private Function NewAppointment(time As String, duration As Integer) As WIC.Calendar.ScheduleListItem
        Dim item As New WIC.Calendar.ScheduleListItem
        item.Time = time
        item.Duration = duration
        item.AppointmentResourceId = 1
        Return item
    End Function

    <Fact>
    Public Sub ANewAppointmentTakesTheFirstColumnItDoesNotOverlapOrOpensTheNext()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO HOUSEHOLD (HOUSEHOLDID) VALUES ('20000001')")
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, WICSTATUS, LASTNAME, FIRSTNAME) VALUES ('10000001', '20000001', 'C', 'Lee', 'Ann')")
        AddAppointment(1, "0900", 30, 1)
        AddAppointment(2, "0900", 60, 2)
        AddAppointment(3, "1430", 30, 1)

        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
        Dim form As New WIC.Windows.Calendar.frmAppointmentScheduling
        form.GetType().GetField("mAppointmentInfo", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, New WIC.Calendar.AppointmentInfo)

        ' 9:30 only touches the end of column 1's 9:00-9:30.
        Assert.Equal(1, form.GetResourceColumn(1, NewAppointment("09:30 AM", 30)))
        ' 9:15 overlaps both columns, so a third opens.
        Assert.Equal(3, form.GetResourceColumn(1, NewAppointment("09:15 AM", 15)))
        Assert.True(form.IsScheduled)
        ' 2:30 PM falls on column 1's 14:30-15:00, so it goes to the next column.
        Assert.Equal(2, form.GetResourceColumn(1, NewAppointment("02:30 PM", 30)))
    End Sub

    ''' <summary>The day's time rows (005 frmAppointmentScheduling.GetTimeSlice) run from opening to the last slice that starts
    ''' before closing; when both bounds fall on the hour the closing slice is still added, for the callers drop it.</summary>
    <Fact>
    Public Sub AHalfHourOpeningWithAnHourlyViewGetsNoRowAfterClosing()
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
        Dim form As New WIC.Windows.Calendar.frmAppointmentScheduling
        ' The view is by the hour. Set on the field, so the combo's reload handler is not wired to it.
        Dim hourly As New System.Windows.Forms.ComboBox
        hourly.BindingContext = New System.Windows.Forms.BindingContext()
        hourly.DataSource = New List(Of String) From {"60"}
        form.GetType().GetField("_cboViewBy", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, hourly)

        Dim slices As New ArrayList
        form.GetTimeSlice("0830", "1700", 0, slices)
        Assert.Equal({"0830", "0930", "1030", "1130", "1230", "1330", "1430", "1530", "1630"}, slices.Cast(Of String)())

        slices.Clear()
        form.GetTimeSlice("0800", "1700", 0, slices)
        Assert.Equal({"1600", "1700"}, slices.Cast(Of String)().Skip(slices.Count - 2))
    End Sub

End Class
