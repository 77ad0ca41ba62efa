' Checks three CalendarUtils rules: whether a date matches a week-of-month and weekday code, which
' week of the month a date falls in, and whether a time range fits inside business hours.
Imports WIC.Calendar

Public Class CalendarRulesTests

    <Fact>
    Public Sub ADayQualifiesByItsWeekOfTheMonthAndWeekday()
        ' 3/4/2024 is the first Monday of March.
        Assert.True(CalendarUtils.IsQualifyingDay(#3/4/2024#, "1", "1"))
        Assert.False(CalendarUtils.IsQualifyingDay(#3/4/2024#, "2", "1"))
        Assert.Equal(3, CalendarUtils.GetWeek(#3/15/2024#))
    End Sub

    <Fact>
    Public Sub AnAppointmentSlotMustLieWithinTheBusinessHours()
        Dim hours As New BusinessHours()
        Dim morning As New BusinessHour()
        morning.StartTime = "0800"
        morning.EndTime = "1200"
        hours.Add(morning)

        Assert.True(CalendarUtils.IsValidBusinessHourRange(hours, "0900", "1000"))
        ' A range equal to the hours' own bounds counts as inside, while 1100 to 1300 fails
        ' because it runs past 1200.
        Assert.True(CalendarUtils.IsValidBusinessHourRange(hours, "0800", "1200"))
        Assert.False(CalendarUtils.IsValidBusinessHourRange(hours, "1100", "1300"))
    End Sub

End Class
