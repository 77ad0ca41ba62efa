Imports System.Windows.Forms

''' <summary>
''' Issue 61, P4 Schedule Appointment (005 frmAppointmentScheduling): a day clicked in the household's calendar becomes the
''' active day and its slots load; the Click raised at the button's release (umvAppointmentCalendar_Click, which reloads the
''' months shown) keeps it.
''' </summary>
Public Class AppointmentDayClickJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub ADayClickedAWeekOnBecomesTheActiveDayAndItsSlotsLoad()
        AddHousehold("61000001")
        AddMember("61000011", "61000001", "Maria", Today.AddYears(-27), "P")
        Dim day As Date = Enumerable.Range(7, 7).Select(Function(n) Today.AddDays(n)).First(Function(d) d.DayOfWeek = DayOfWeek.Tuesday)

        Using form As New WIC.Windows.Calendar.frmAppointmentScheduling
            form.HouseholdId = "61000001"
            form.StateWicId = "61000011"
            form.Show()
            Dim calendar = CType(form.Controls.Find("umvAppointmentCalendar", True)(0), Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti)
            Dim at = (From y In Enumerable.Range(0, calendar.Height) From x In Enumerable.Range(0, calendar.Width)
                      Let hit = calendar.HitTest(x, y) Where hit.HitArea = MonthCalendar.HitArea.Date AndAlso hit.Time.Date = day Select New Drawing.Point(x, y)).First()
            For Each name In {"OnMouseDown", "OnMouseUp"}
                GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(calendar, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
            Next

            Assert.Equal(day, calendar.CalendarInfo.ActiveDay.Date)
            Assert.EndsWith(day.ToShortDateString(), form.Controls.Find("dgscheduleappts", True)(0).Text)
        End Using
    End Sub

End Class
