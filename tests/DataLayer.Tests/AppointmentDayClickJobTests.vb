Imports System.Windows.Forms

''' <summary>
''' P4 Schedule Appointment (005 frmAppointmentScheduling): a day clicked in the household's calendar becomes the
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
        Dim day As Date = Enumerable.Range(7, 7).Select(Function(n) Today.AddDays(n)).First(Function(d) d.DayOfWeek = DayOfWeek.Tuesday)
        ClickCalendar("61000001",
            Sub(form, calendar, made)
                Assert.Equal(day, calendar.CalendarInfo.ActiveDay.Date)
                Assert.EndsWith(day.ToShortDateString(), form.Controls.Find("dgscheduleappts", True)(0).Text)
            End Sub, Function(hit) hit.HitArea = MonthCalendar.HitArea.Date AndAlso hit.Time.Date = day)
    End Sub

    ''' <summary>The month arrow moves the months shown, not the active day, so the window makes the first of them active, and
    ''' back in this month today; no other day is made active on the way (walk: the right arrow made 06/30/2027 active, the
    ''' left one 03/01/2027, which stayed, as the stand-in's FirstMonth moved Mono's selection with the months).</summary>
    <Fact>
    Public Sub TheMonthArrowMakesTheFirstOfTheMonthsShownActiveAndBackInThisMonthToday()
        Dim shown As Date = New Date(Today.Year, Today.Month, 1).AddMonths(4)
        ClickCalendar("61000002",
            Sub(form, calendar, made)
                Assert.Equal({shown, Today}, made.Where(Function(d) d >= Today))
                Assert.Equal(New Date(Today.Year, Today.Month, 1), calendar.FirstMonth.FirstDate)
                Assert.Equal(Today, calendar.CalendarInfo.ActiveDay.Date)
            End Sub, Function(hit) hit.HitArea = MonthCalendar.HitArea.NextMonthButton, Function(hit) hit.HitArea = MonthCalendar.HitArea.PrevMonthButton)
    End Sub

    ''' <summary>Opens the household's appointment calendar (member 6100001x of household 6100000x) and presses and releases the left button on the first point that fits each test in turn; check sees the days made active.</summary>
    Private Sub ClickCalendar(household As String, check As Action(Of Form, Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti, List(Of Date)), ParamArray clicks() As Func(Of MonthCalendar.HitTestInfo, Boolean))
        Dim member As String = "610000" & "1" & household.Substring(7)
        AddHousehold(household)
        AddMember(member, household, "Maria", Today.AddYears(-27), "P")
        Using form As New WIC.Windows.Calendar.frmAppointmentScheduling
            form.HouseholdId = household
            form.StateWicId = member
            form.Show()
            Dim calendar = CType(form.Controls.Find("umvAppointmentCalendar", True)(0), Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti)
            Dim made As New List(Of Date)
            AddHandler calendar.CalendarInfo.AfterActiveDayChanged, Sub(sender, e) made.Add(e.Day.Date)
            For Each where In clicks
                Dim at = (From y In Enumerable.Range(0, calendar.Height) From x In Enumerable.Range(0, calendar.Width)
                          Where where(calendar.HitTest(x, y)) Select New Drawing.Point(x, y)).First()
                For Each name In {"OnMouseDown", "OnMouseUp"}
                    GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(calendar, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
                Next
            Next
            check(form, calendar, made)
        End Using
    End Sub

End Class
