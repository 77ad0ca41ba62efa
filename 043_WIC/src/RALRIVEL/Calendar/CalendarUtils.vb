' Provides shared date and time checks for class scheduling. IsQualifyingDay tests a date against
' a pattern of selected weekdays and weeks of the month, and uses GetWeek to place the date in a
' seven-day block counted from the 1st. IsValidBusinessHourRange tests whether a time range fits
' inside one business-hour block. None of the methods keeps state.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Exceptions
Imports System.Globalization
Imports RALRIVEL.Security
Imports RALRIVEL.LocalCache


Namespace WIC.Calendar
	Public Class CalendarUtils

		''' <summary>
		''' Returns True only when both the date's weekday and its week of the month are selected.
		''' Both strings are searched for digit characters: weeks use "1" to "5", and weekdays use
		''' their DayOfWeek number, Monday "1" to Saturday "6". Sunday has no branch, so a Sunday
		''' never qualifies. Example: weeks "13" and days "15" with a Monday on the 10th passes the
		''' day test, but GetWeek gives 2, so the result is False.
		''' </summary>
		Public Shared Function IsQualifyingDay( _
		 ByVal dateToCheck As DateTime, _
		 ByVal selectedWeeks As String, _
		 ByVal selectedDays As String) As Boolean
			Dim firstWeek As Boolean = IIf(selectedWeeks.IndexOf("1") >= 0, True, False)
			Dim secondWeek As Boolean = IIf(selectedWeeks.IndexOf("2") >= 0, True, False)
			Dim thirdWeek As Boolean = IIf(selectedWeeks.IndexOf("3") >= 0, True, False)
			Dim forthWeek As Boolean = IIf(selectedWeeks.IndexOf("4") >= 0, True, False)
			Dim fifthWeek As Boolean = IIf(selectedWeeks.IndexOf("5") >= 0, True, False)

			' Str puts a leading space before a positive number, so Trim is needed to get the bare
			' digit; Monday gives "1".
			Dim mon As Boolean = IIf(selectedDays.IndexOf(Str(DayOfWeek.Monday).Trim) >= 0, True, False)
			Dim tue As Boolean = IIf(selectedDays.IndexOf(Str(DayOfWeek.Tuesday).Trim) >= 0, True, False)
			Dim wed As Boolean = IIf(selectedDays.IndexOf(Str(DayOfWeek.Wednesday).Trim) >= 0, True, False)
			Dim thu As Boolean = IIf(selectedDays.IndexOf(Str(DayOfWeek.Thursday).Trim) >= 0, True, False)
			Dim fri As Boolean = IIf(selectedDays.IndexOf(Str(DayOfWeek.Friday).Trim) >= 0, True, False)
			Dim sat As Boolean = IIf(selectedDays.IndexOf(Str(DayOfWeek.Saturday).Trim) >= 0, True, False)

			Dim selected As Boolean = False
			If dateToCheck.DayOfWeek = DayOfWeek.Monday And mon = True Then
				selected = True
			ElseIf dateToCheck.DayOfWeek = DayOfWeek.Tuesday And tue = True Then
				selected = True
			ElseIf dateToCheck.DayOfWeek = DayOfWeek.Wednesday And wed = True Then
				selected = True
			ElseIf dateToCheck.DayOfWeek = DayOfWeek.Thursday And thu = True Then
				selected = True
			ElseIf dateToCheck.DayOfWeek = DayOfWeek.Friday And fri = True Then
				selected = True
			ElseIf dateToCheck.DayOfWeek = DayOfWeek.Saturday And sat = True Then
				selected = True
			End If

			If selected Then
				selected = False
				Dim Week As Integer = CalendarUtils.GetWeek(dateToCheck)
				' With loose conversion True becomes -1, so (1 And firstWeek) is 1 when week 1 is
				' selected and 0 otherwise. GetWeek never returns 0, so each branch matches only a
				' selected week.
				If Week = (1 And firstWeek) Then
					selected = True
				ElseIf Week = (2 And secondWeek) Then
					selected = True
				ElseIf Week = (3 And thirdWeek) Then
					selected = True
				ElseIf Week = (4 And forthWeek) Then
					selected = True
				ElseIf Week = (5 And fifthWeek) Then
					selected = True
				End If
			End If

			Return selected

		End Function

		''' <summary>
		''' Returns True when a single block covers the whole range: the block starts no later than
		''' startTime and ends no earlier than endTime. An empty collection gives False. A range
		''' crossing two adjoining blocks fails; with 08:00-12:00 and 12:00-17:00, the range
		''' 11:00-13:00 returns False.
		''' </summary>
		Public Shared Function IsValidBusinessHourRange(ByVal businesshours As BusinessHours, ByVal startTime As String, ByVal endTime As String) As Boolean
			Dim BusinessHoursOK As Boolean = False
			For Each hour As BusinessHour In businesshours
				If CDate(WIC.Common.Utilities.ConvertStringToTime(hour.StartTime)) <= CDate(WIC.Common.Utilities.ConvertStringToTime(startTime)) And CDate(WIC.Common.Utilities.ConvertStringToTime(hour.EndTime)) >= CDate(WIC.Common.Utilities.ConvertStringToTime(endTime)) Then
					BusinessHoursOK = True
					Exit For
				End If
			Next
			Return BusinessHoursOK

		End Function

		''' <summary>
		''' Days 1-7 give 1, 8-14 give 2, 15-21 give 3, 22-28 give 4, and day 29 onward gives 5, so
		''' week 5 exists only in months longer than 28 days.
		''' </summary>
		Public Shared Function GetWeek(ByVal SelectedDate As DateTime) As Integer
			Dim Week As Integer = 0
			If Day(SelectedDate) <= 7 Then
				Week = 1
			ElseIf Day(SelectedDate) <= 14 Then
				Week = 2
			ElseIf Day(SelectedDate) <= 21 Then
				Week = 3
			ElseIf Day(SelectedDate) <= 28 Then
				Week = 4
			Else
				Week = 5
			End If
			Return Week
		End Function

	End Class

End Namespace
