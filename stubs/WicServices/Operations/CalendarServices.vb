' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.CalendarServices: the calendar service's operations that no manager method serves, written from their
' callers (018 MasterCalendar's windows; the Upcoming Appointments list of 005 frmReportDialog), on the central database
' through 043's calendar classes.

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar
Imports WIC.Common

Namespace Global.WicServicesStandIn.Operations

    Public Class CalendarServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>
        ''' 018 frmDefineBusinessDays: a business day on each date of the range in the weeks and days selected that is no
        ''' holiday and has none yet (as CalendarManager.ReplicateBusinessDay makes them); a log line a date.
        ''' </summary>
        Public Function SaveBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedDays As String, ByVal selectedWeeks As String) As Log
            Dim manager As New CalendarManager()
            Dim resources As New ResourceManager()
            Dim masters As ScheduleMasters = manager.GetScheduleMasters(agencyId, clinicId, startDate, endDate)
            Dim log As New Log()
            Dim defined As Integer = 0
            Dim day As Date = startDate.Date
            While day <= endDate.Date
                If CalendarUtils.IsQualifyingDay(day, selectedWeeks, selectedDays) Then
                    Dim onDay As New Filters()
                    onDay.Add(New Filter("HolidayDate", OperatorType.Equal, day), ComparerType.Equals)
                    Dim message As Integer
                    If masters.Holidays.Contains(onDay) Then
                        message = 20004
                    Else
                        onDay = New Filters()
                        onDay.Add(New Filter("BusinessDate", OperatorType.Equal, day), ComparerType.Equals)
                        If masters.BusinessDays.Contains(onDay) Then
                            message = 20005
                        Else
                            Dim businessDay As New BusinessDay()
                            businessDay.AgencyId = agencyId
                            businessDay.ClinicId = clinicId
                            businessDay.BusinessDate = day
                            manager.SaveBusinessDay(businessDay)
                            defined += 1
                            message = 20017
                        End If
                    End If
                    Dim item As New LogItem()
                    item.EventText = day.ToShortDateString() & "-" & resources.GetString(message)
                    log.Add(item)
                End If
                day = day.AddDays(1)
            End While
            Dim summary As New LogItem()
            summary.EventText = defined & " business days defined from " & startDate.ToShortDateString() & " to " & endDate.ToShortDateString() & "."
            log.Add(summary)
            Return log
        End Function

        ''' <summary>018 frmDefineClasses: every resource schedule of the clinic (the window keeps those from today on).</summary>
        Public Function GetResourceSchedules(ByVal agencyId As String, ByVal clinicId As String) As ResourceSchedules
            Return New CalendarManager().GetResourceSchedules(agencyId, clinicId, DateTime.MinValue, DateTime.MinValue)
        End Function

        ''' <summary>018 frmAdjustClassSchedules (Delete), 057 CalendarServicesAgent: a class's enrollments, or the empty text
        ''' where it has none (CalendarManager.GetClassEnrollments answers Nothing, which both callers cannot read).</summary>
        Public Function GetClassEnrollments(ByVal classScheduleId As Integer) As Object
            Return If(CObj(New CalendarManager().GetClassEnrollments(classScheduleId)), "")
        End Function

        ''' <summary>018 frmToggleDayAsHoliday, Apply to Agency: the date a holiday of each clinic given; a clinic's holiday
        ''' already on the date takes the description.</summary>
        Public Sub SaveHolidays(ByVal agencyId As String, ByVal clinics() As Object, ByVal holidayDate As Date, ByVal description As String)
            Dim manager As New CalendarManager()
            For Each clinic As Object In clinics
                ' A clinic id comes as the text of its element (XmlNode() when the client sent no type with it).
                Dim clinicId As String = If(TypeOf clinic Is XmlNode(), String.Concat(CType(clinic, XmlNode()).OfType(Of XmlText)().Select(Function(n) n.Value)), CStr(clinic))
                Dim saved As Holidays = manager.GetHolidays(agencyId, clinicId, holidayDate, holidayDate)
                Dim holiday As Holiday = If(saved.Count > 0, CType(saved(0), Holiday), New Holiday())
                holiday.AgencyId = agencyId
                holiday.ClinicId = clinicId
                holiday.HolidayDate = holidayDate
                holiday.Description = description
                manager.SaveHoliday(holiday)
            Next
        End Sub

        ''' <summary>018 frmPrintMasterCalendar: the holidays of the agency's clinics from the start date to the end date.</summary>
        Public Function GetMasterCalendarList(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As MasterCalendarListItems
            Dim filters As New Filters()
            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And_)
            filters.Add(New Filter("Date", OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
            filters.Add(New Filter("Date", OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
            Dim items As New MasterCalendarListItems()
            DBHelper.Search(Mapping.MasterCalendarListItemMapping.GetMappings(), items, filters)
            Return items
        End Function

        ''' <summary>
        ''' 018 frmPrintClinicCalendar: the clinic detail calendar of 043's ClinicDetail (its resources' hours, the
        ''' appointment types and the days); the empty data set where the clinics have nothing in those dates.
        ''' </summary>
        Public Function GetCalendarClinicDetail(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As String, ByVal endDate As String) As dsClinicDetail
            Dim detail As New dsClinicDetail()
            Return If(New ClinicDetail(detail).GetCalendarClinicDetail(agencyId, clinicId, startDate, endDate), detail)
        End Function

        Public Function LoadUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As dsUpComingApp
            Return New UpComingAppointments(New dsUpComingApp()).LoadUpcomingAppointments(agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk)
        End Function

    End Class

End Namespace
