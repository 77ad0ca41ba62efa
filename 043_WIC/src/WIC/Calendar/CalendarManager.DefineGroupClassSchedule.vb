' Schedules group education classes, clears business days, copies one resource's availability to
' another and loads single calendar records for one agency and clinic, reporting the date-range
' operations through a Log of dated messages. The range methods step through every calendar day
' from the start date to the end date inclusive. They test each day against the selected weeks and
' days, then against the holidays and business days that GetScheduleMasters or GetBusinessDays
' loaded once up front. Each day that passes or fails a check gets a "date - message" line, and a
' closing summary is added. The data-access methods share DBHelper's connection and close it only
' when no transaction is open, so calls made inside ClearBusinessDays' transaction keep that
' connection open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Namespace WIC.Calendar
    Partial Public Class CalendarManager
        Inherits BusinessManagerBase
#Region " Methods "
        ''' <summary>
        ''' define the schedule for the Group Education
        ''' </summary>
        Public Function DefineGroupClassSchedule(agencyId As String, clinicId As String, _
                                                 appointmentResourceId As Integer, startDate As DateTime, endDate As DateTime, _
                                                 startTime As String, duration As String, _
                                                 topicCd As String, seats As Integer, _
                                                 languageCd As String, selectedWeeks As String, selectedDays As String) As Log
            ' Returns a Log rather than a success flag: each qualifying date either gets a class
            ' schedule saved or gets one or more dated messages explaining why not. The checks run
            ' in a fixed order (holiday, business day, business hours, resource availability, then
            ' conflicts with existing classes and appointments), and the first failing check ends
            ' the work for that date.
            Try
                Dim log As New Log
                Dim logItem As New LogItem
                ' All four collections cover the whole range and are loaded once, then searched in
                ' memory per day. Resource and class schedules are loaded for the chosen resource
                ' only, while appointments are loaded for every resource of the clinic.
                Dim scheduleMasters As ScheduleMasters = GetScheduleMasters(agencyId, clinicId, startDate, endDate)
                Dim resourceSchedules As ResourceSchedules = GetResourceSchedules(agencyId, clinicId, startDate, endDate, appointmentResourceId)
                Dim classSchedules As ClassSchedules = GetClassSchedules(agencyId, clinicId, appointmentResourceId, startDate, endDate)
                Dim appointments As Appointments = GetAppointments(agencyId, clinicId, startDate, endDate)
                ' isDefined becomes True on the first date that matches the selected weeks and
                ' days. It decides whether the final entry is the range summary or a per-day list
                ' of messages.
                Dim isDefined As Boolean = False
                Dim sb As New Text.StringBuilder()
                Dim businessHours As New BusinessHours
                Dim newSchedule As New ClassSchedule
                Dim filters As New Filters
                Dim apptfilters As New Filters

                ' add the header for the log
                logItem.EventText = GetLog(28D)
                ' The header text comes first, followed by a dashed separator line, so the per-day
                ' messages always follow these two lines.
                log.Add(logItem)
                logItem = New LogItem
                logItem.EventText = "-----------------------------------------------------------------------"
                log.Add(logItem)

                With scheduleMasters
                    'loop through the days within the specific date range
                    For dayIndex As Integer = 0 To DateDiff(DateInterval.Day, startDate, endDate)
                        Dim activeDate As DateTime = DateAdd(DateInterval.Day, dayIndex, startDate)

                        ' Dates that do not match the selected weeks and days are skipped silently
                        ' and produce no log line.
                        If CalendarUtils.IsQualifyingDay(activeDate, selectedWeeks, selectedDays) Then
                            If Not isDefined Then isDefined = True

                            ' check if the active date is a holiday
                            filters = New Filters
                            ' A holiday must match the agency, the clinic and the exact date. A
                            ' holiday on that date for another clinic does not block the class.
                            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
                            filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.And)
                            filters.Add(New Filter("HolidayDate", OperatorType.Equal, activeDate), ComparerType.And)

                            If Not scheduleMasters.Holidays.Contains(filters) Then
                                filters = New Filters
                                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
                                filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.And)
                                ' The same agency, clinic and date filter is used twice: first to
                                ' confirm the business day, then to fetch that day's business
                                ' hours.
                                filters.Add(New Filter("BusinessDate", OperatorType.Equal, activeDate), ComparerType.And)

                                If scheduleMasters.BusinessDays.Contains(filters) Then
                                    ' the active date is a day marked as business date
                                    Dim validBHour As Boolean = False

                                    ' BusinessHours.Search returns the hours defined for this
                                    ' business date, and IsValidBusinessHourRange checks the class
                                    ' window against them.
                                    businessHours = .BusinessHours.Search(filters)

                                    ' determine if the start and end time lies between business hours
                                    validBHour = CalendarUtils.IsValidBusinessHourRange(businessHours,
                                                    Utilities.ConvertTimeToString(startTime),
                                                    Utilities.ConvertTimeToString(CDate(startTime).AddMinutes(Val(duration))))

                                    ' The class window runs from startTime to startTime plus
                                    ' duration minutes. For example, a start of 09:30 with
                                    ' duration "45" ends at 10:15, and both ends are converted to
                                    ' strings before the check. If the window falls outside the
                                    ' business hours, the day is logged and skipped.
                                    If Not validBHour Then
                                        sb = New Text.StringBuilder()
                                        sb.Append(Format(activeDate, "MM/dd/yyyy"))
                                        sb.Append(" - ")
                                        sb.Append(GetLog(21D))

                                        logItem = New LogItem
                                        logItem.EventText = sb.ToString
                                        log.Add(logItem)
                                        filters = Nothing
                                        ' Continue For skips the remaining checks for this date,
                                        ' so nothing is saved for it.
                                        Continue For
                                    End If

                                    ' determine if the start time lies within the resource availability timeframe
                                    Dim validHour As Boolean = False

                                    filters = New Filters
                                    filters.Add(New Filter("AvailabilityDate", OperatorType.Equal, activeDate), ComparerType.And)

                                    Dim listResourceSchedule As ResourceSchedules = DirectCast(resourceSchedules.Search(filters), ResourceSchedules)

                                    ' The window must fit inside a single availability block of
                                    ' the chosen resource on this date. IsHourInRange is tried on
                                    ' each block and the loop stops at the first one that fits, so
                                    ' two adjacent blocks that together cover the window do not
                                    ' count.
                                    For Each rs As ResourceSchedule In resourceSchedules.Search(filters)
                                        validHour = IsHourInRange(Utilities.ConvertTimeToString(startTime),
                                                Utilities.ConvertTimeToString(CDate(startTime).AddMinutes(duration)),
                                                rs.StartTime,
                                                rs.EndTime)

                                        If validHour Then Exit For
                                    Next

                                    ' When no block fits, or the resource has no availability on
                                    ' this date, the date is logged and skipped.
                                    If Not validHour Then
                                        sb = New Text.StringBuilder()
                                        sb.Append(Format(activeDate, "MM/dd/yyyy"))
                                        sb.Append(" - ")
                                        sb.Append(GetLog(29D))

                                        logItem = New LogItem
                                        logItem.EventText = sb.ToString
                                        log.Add(logItem)
                                        Continue For
                                    End If

                                    'check if time interval is available
                                    filters = New Filters
                                    ' Class schedules are filtered by date only, because the list
                                    ' was loaded for this resource.
                                    filters.Add(New Filter("ClassDate", OperatorType.Equal, activeDate), ComparerType.And)

                                    apptfilters = New Filters
                                    ' Appointments are filtered by resource as well as date,
                                    ' because the appointment list holds every resource of the
                                    ' clinic.
                                    apptfilters.Add(New Filter("ResourceID", OperatorType.Equal, appointmentResourceId), ComparerType.And)
                                    apptfilters.Add(New Filter("ApptDate", OperatorType.Equal, activeDate), ComparerType.And)

                                    ' Conflict checks run only when the resource already has a
                                    ' class or an appointment that day. Otherwise the Else branch
                                    ' below saves the class directly.
                                    If (classSchedules.Search(filters).Count > 0 Or
                                        appointments.Search(apptfilters).Count > 0) Then

                                        Dim hrsConflict As Boolean = False
                                        ' The end of an existing class is its ClassTime plus its
                                        ' Duration in minutes. For example, a class at 10:00
                                        ' lasting 60 ends at 11:00, and a new 10:30 class would
                                        ' then be reported by ConflictingHours. Only the first
                                        ' conflicting class is logged.
                                        For Each schedule As ClassSchedule In classSchedules.Search(filters)
                                            If ConflictingHours(Utilities.ConvertTimeToString(startTime),
                                                                Utilities.ConvertTimeToString(CDate(startTime).AddMinutes(duration)),
                                                                schedule.ClassTime,
                                                                Utilities.ConvertTimeToString(CDate(Utilities.ConvertStringToTime(schedule.ClassTime)).AddMinutes(schedule.Duration))
                                                                ) Then
                                                sb = New Text.StringBuilder()
                                                sb.Append(Format(activeDate, "MM/dd/yyyy"))
                                                sb.Append(" - ")
                                                sb.Append(GetLog(30D))

                                                logItem = New LogItem
                                                logItem.EventText = sb.ToString
                                                log.Add(logItem)
                                                hrsConflict = True
                                                Exit For
                                            End If
                                        Next

                                        ' This loop runs even after a class conflict was found, so
                                        ' one date can receive both a class-conflict message and
                                        ' an appointment-conflict message.
                                        For Each appointment As Appointment In appointments.Search(apptfilters)
                                            If ConflictingHours(Utilities.ConvertTimeToString(startTime),
                                                                Utilities.ConvertTimeToString(CDate(startTime).AddMinutes(duration)),
                                                                appointment.AppointmentTime,
                                                                 Utilities.ConvertTimeToString(CDate(Utilities.ConvertStringToTime(appointment.AppointmentTime)).AddMinutes(appointment.Duration))
                                                                ) Then
                                                sb = New Text.StringBuilder()
                                                sb.Append(Format(activeDate, "MM/dd/yyyy"))
                                                sb.Append(" - ")
                                                ' Unlike the other per-day messages, this text is
                                                ' built inline rather than from GetLog, and the date
                                                ' appears both at the front and inside the sentence.
                                                sb.Append("The Resource is not currently available, Class conflicts with an appointment on ")
                                                sb.Append(activeDate.ToString("MM/dd/yyyy"))
                                                sb.Append(". Please modify the Group Education Class information to avoid the conflict.")

                                                logItem = New LogItem
                                                logItem.EventText = sb.ToString
                                                log.Add(logItem)
                                                hrsConflict = True
                                                Exit For
                                            End If
                                        Next

                                        ' A class is saved only when neither loop above found an
                                        ' overlapping class or appointment.
                                        If Not hrsConflict Then

                                            ' create the class schedule
                                            newSchedule = New ClassSchedule
                                            With newSchedule
                                                .AgencyId = agencyId
                                                .ClinicId = clinicId
                                                .AppointmentResourceId = appointmentResourceId
                                                .ClassTypeId = topicCd
                                                .ClassDate = activeDate
                                                .ClassTime = Utilities.ConvertTimeToString(CDate(startTime))
                                                .Duration = CInt(duration)
                                                .Language = languageCd
                                                ' ResourceColumn is always set to 1, and
                                                ' SeatAvailable starts at the full seat count
                                                ' requested.
                                                .ResourceColumn = 1
                                                .SeatAvailable = seats
                                            End With

                                            ' The saved schedule returned by SaveClassSchedule
                                            ' replaces the local object. It is not read again
                                            ' before the next date builds a new one.
                                            newSchedule = SaveClassSchedule(newSchedule)
                                        End If
                                    Else
                                        'create the class schedule
                                        newSchedule = New ClassSchedule
                                        ' This block is the same as the one in the conflict
                                        ' branch, so any change to how a class schedule is filled
                                        ' must be made in both places.
                                        With newSchedule
                                            .AgencyId = agencyId
                                            .ClinicId = clinicId
                                            .AppointmentResourceId = appointmentResourceId
                                            .ClassTypeId = topicCd
                                            .ClassDate = activeDate
                                            .ClassTime = Utilities.ConvertTimeToString(CDate(startTime))
                                            .Duration = CInt(duration)
                                            .Language = languageCd
                                            .ResourceColumn = 1
                                            .SeatAvailable = seats
                                        End With

                                        newSchedule = SaveClassSchedule(newSchedule)
                                    End If
                                Else
                                    ' The date is not a holiday but has no business day record for
                                    ' this agency and clinic, so it is logged and nothing is
                                    ' saved.
                                    sb = New Text.StringBuilder()
                                    sb.Append(Format(activeDate, "MM/dd/yyyy"))
                                    sb.Append(" - ")
                                    sb.Append(GetLog(0D))

                                    logItem = New LogItem
                                    logItem.EventText = sb.ToString
                                    log.Add(logItem)
                                End If
                            Else
                                'the date is a holiday
                                sb = New Text.StringBuilder()
                                ' Holidays are logged with their own message and never reach the
                                ' business-hours or resource checks.
                                sb.Append(Format(activeDate, "MM/dd/yyyy"))
                                sb.Append(" - ")
                                sb.Append(GetLog(3D))

                                logItem = New LogItem
                                logItem.EventText = sb.ToString
                                log.Add(logItem)
                            End If
                        End If
                    Next
                End With

                ' When no date in the range matched the selected weeks and days, every date in the
                ' range is logged with the not-a-business-day message instead of a summary.
                If Not isDefined Then
                    For dayindex As Integer = 0 To DateDiff(DateInterval.Day, startDate, endDate)
                        sb = New Text.StringBuilder()
                        sb.Append(Format(startDate.AddDays(dayindex), "MM/dd/yyyy"))
                        sb.Append(" - ")
                        sb.Append(GetLog(0D))

                        logItem = New LogItem
                        logItem.EventText = sb.ToString
                        log.Add(logItem)
                    Next
                Else
                    Dim notDefined As String

                    ' The summary text contains {Begin} and {End} placeholders, which are replaced
                    ' with the range's short dates. It is added even if every qualifying date was
                    ' rejected.
                    notDefined = GetLog(9D).Replace("{Begin}", startDate.ToShortDateString)
                    notDefined = notDefined.Replace("{End}", endDate.ToShortDateString)

                    logItem = New LogItem
                    logItem.EventText = notDefined
                    log.Add(logItem)
                    logItem = Nothing
                End If

                Return log
            Catch ex As Exception
                ' Exceptions are passed on to the caller, and no partial Log is returned.
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Removes the business day, and everything scheduled on it, for each qualifying date in
        ''' the range, except dates that still have appointments. All deletions share one
        ''' transaction, so an error on any date rolls back the whole range.
        ''' </summary>
        Public Function ClearBusinessDays(agencyId As String, clinicId As String,
                                          startDate As DateTime, endDate As DateTime,
                                          selectedWeeks As String, selectedDays As String) As Log
            Dim _log As New Log
            Dim logitem As New LogItem
            Dim sb As New Text.StringBuilder
            Dim rm As New ResourceManager

            ' The header and separator are added before the Try, so they are written even if
            ' loading the business days fails.
            logitem.EventText = rm.GetString(20034D)
            _log.Add(logitem)
            logitem = New LogItem
            logitem.EventText = "----------------------------------------------------------"
            _log.Add(logitem)

            Try
                ' Business days for the whole range are loaded once and then matched by date in
                ' memory.
                Dim businessDates As BusinessDays = GetBusinessDays(agencyId, clinicId, startDate, endDate)
                Dim diffDays As Integer = DateDiff(DateInterval.Day, startDate, endDate)
                Dim businessDaysRemoved As Boolean = False
                Dim filters As New Filters
                Dim bDay As New BusinessDays
                Dim classSchedules As New ClassSchedules
                Dim currentDay As DateTime

                ' The transaction opened here is committed only after the last date. The Finally
                ' block's connection check depends on DBHelper.inTransaction being cleared by the
                ' commit or the rollback.
                DBHelper.BeginTrans()

                For i As Integer = 0 To diffDays
                    currentDay = startDate.AddDays(i)

                    ' Sundays are never cleared and never logged, even when they match the
                    ' selected weeks and days.
                    If currentDay.DayOfWeek <> DayOfWeek.Sunday Then

                        filters = New Filters
                        filters.Add(New Filter("BusinessDate", OperatorType.Equal, currentDay), ComparerType.And)

                        ' Dates outside the selected weeks and days are skipped without a log
                        ' line.
                        If CalendarUtils.IsQualifyingDay(currentDay, selectedWeeks, selectedDays) Then
                            bDay = businessDates.Search(filters)

                            ' Only the first business day record found for the date is used. Its
                            ' own agency, clinic and date drive every call below.
                            If bDay.Count > 0 Then
                                ' A date that still has appointments scheduled is left untouched
                                ' and logged with message C20090.
                                If Not AppointmentsScheduledForDate(bDay(0).AgencyId, bDay(0).ClinicId, bDay(0).BusinessDate) Then
                                    ' Class schedules, appointments, resource schedules and
                                    ' business hours for the date are removed before the business
                                    ' day object itself is deleted. All of these steps run inside
                                    ' the open transaction.
                                    ClearClassSchedules(bDay(0).AgencyId, bDay(0).ClinicId, bDay(0).BusinessDate)
                                    ClearAppointment(bDay(0).BusinessDate, bDay(0).ClinicId, bDay(0).AgencyId)
                                    RemoveResourceSchedule(bDay(0).AgencyId, bDay(0).ClinicId, bDay(0).BusinessDate)
                                    RemoveBusinessHour(bDay(0).AgencyId, bDay(0).ClinicId, bDay(0).BusinessDate)

                                    DBHelper.Delete(bDay(0))

                                    logitem = New LogItem
                                    sb = New Text.StringBuilder()

                                    sb.Append(currentDay.ToShortDateString)
                                    sb.Append(" - ")
                                    sb.Append(rm.GetString(20037D))
                                    logitem.EventText = sb.ToString

                                    _log.Add(logitem)
                                Else
                                    logitem = New LogItem
                                    sb = New Text.StringBuilder()

                                    sb.Append(currentDay.ToShortDateString)
                                    sb.Append(" - ")
                                    sb.Append(rm.GetString(ResourceMessageKeys.C20090))
                                    logitem.EventText = sb.ToString

                                    _log.Add(logitem)
                                End If

                                ' The flag is set for any date that had a business day record,
                                ' including dates kept because of appointments. The final summary
                                ' therefore reports removal even when every found date was kept.
                                If Not businessDaysRemoved Then
                                    businessDaysRemoved = True
                                End If
                            Else
                                ' A qualifying date with no business day record gets its own
                                ' message.
                                logitem = New LogItem
                                sb = New Text.StringBuilder()

                                sb.Append(currentDay.ToShortDateString)
                                sb.Append(" - ")
                                sb.Append(rm.GetString(20001D))
                                logitem.EventText = sb.ToString

                                _log.Add(logitem)
                            End If
                        End If
                    End If
                Next

                ' Committing here makes all of the range's deletions permanent together. The
                ' summary is built only afterwards.
                DBHelper.CommitTrans()
                Dim summaryMessage As String

                ' The summary text is chosen by whether any business day record was found, and its
                ' {Begin} and {End} placeholders are filled with short dates.
                If Not businessDaysRemoved Then
                    summaryMessage = rm.GetString(20036D).Replace("{Begin}", startDate.ToShortDateString)
                Else
                    summaryMessage = rm.GetString(20035D).Replace("{Begin}", startDate.ToShortDateString)
                End If
                summaryMessage = summaryMessage.Replace("{End}", endDate.ToShortDateString)

                logitem = New LogItem
                logitem.EventText = summaryMessage
                _log.Add(logitem)

                Return _log
            Catch ex As Exception
                ' Any failure undoes every deletion made for earlier dates in this call before the
                ' exception is passed on.
                DBHelper.RollbackTrans()

                Throw ex
            Finally
                rm = Nothing
                ' The connection is closed only when no transaction is still open, so a caller's
                ' enclosing transaction keeps using it.
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Looks up one business day by agency, clinic and date. It never returns Nothing: when no
        ''' record exists, it returns a new empty BusinessDay.
        ''' </summary>
        Public Function GetBusinessDay(agencyId As String, clinicId As String, businessDate As Date) As BusinessDay
            Dim bDay As New BusinessDay

            Try
                With bDay
                    .AgencyId = agencyId
                    .ClinicId = clinicId
                    .BusinessDate = businessDate
                End With

                ' The object is filled with its key fields first, so DBHelper.Load can find the
                ' stored row by those keys.
                DBHelper.Load(DirectCast(bDay, DRALENIA.BPDS.BusinessObject))

                ' IsNew still being True after Load means no row matched. A fresh BusinessDay is
                ' returned instead, so the keys passed in are not echoed back.
                If bDay.IsNew Then
                    bDay = New BusinessDay
                    Return bDay
                End If

                Return bDay
            Catch ex As Exception
                Throw ex
            Finally
                ' The connection is closed only outside a transaction, so this method can also be
                ' called inside ClearBusinessDays-style transactions.
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' This two-argument form returns class schedules for an agency and clinic with no date or
        ''' resource limit.
        ''' </summary>
        Public Function GetClassSchedules(agencyId As String, clinicId As String) As ClassSchedules
            Dim list As New ClassSchedules
            Dim filters As New Filters

            Try
                ' Filters are added only when both ids are non-empty. If either id is empty, the
                ' search runs with an empty filter set instead of filtering on the other id.
                If (clinicId <> String.Empty) And (agencyId <> String.Empty) Then
                    filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
                    filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.And)
                End If

                ' The mappings tell DBHelper how to fill the ClassSchedules list from the search
                ' results.
                DBHelper.Search(Mapping.ClassScheduleMapping.GetMappings, list, filters)
            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return list
        End Function

        ''' <summary>
        ''' replication in calendar will only be done on the same agency and clinic
        ''' replication between business date and appointment can cause inconsistency in program logic
        ''' in synching two participant (which may be in same or different agency). 
        ''' It is not required at present
        ''' </summary>
        Public Function ReplicateResources(agencyId As String,
                                           clinicId As String,
                                           startDate As DateTime,
                                           endDate As DateTime,
                                           sourceResourceId As Integer,
                                           targetResourceId As Integer) As Log
            ' Copies the source resource's availability blocks to the target resource on business,
            ' non-holiday dates in the range. It copies only on dates where the target has no
            ' availability at all. Where the target already has blocks, overlaps are logged and
            ' nothing is copied.
            Try
                Dim _log As New Log
                Dim logItem As New LogItem
                Dim sb As New Text.StringBuilder
                Dim businessDayRequirement As Filters
                Dim availabilityDateRequirement As Filters
                Dim dateRequirement As Filters
                Dim hasValidDate As Boolean = False
                Dim targetResourceSchedule As ResourceSchedules
                Dim sourceResourceSchedules As ResourceSchedules
                Dim targetListResourceSchedule As ResourceSchedules
                Dim sourceListResourceSchedule As ResourceSchedules
                Dim scheduleMaster As ScheduleMasters
                Dim targetResource As ResourceSchedule
                Dim sourceResource As ResourceSchedule
                Dim newSchedule As ResourceSchedule
                Dim validDate As Date

                ' obtain resource schedules from start date till end date for target and source resource
                sourceListResourceSchedule = GetResourceSchedules(agencyId, clinicId, startDate, endDate, sourceResourceId)
                ' Both resources' schedules for the whole range are loaded once and then searched
                ' per date in memory.
                targetListResourceSchedule = GetResourceSchedules(agencyId, clinicId, startDate, endDate, targetResourceId)

                'obtain holidays and business days for duration (startdate - enddate)
                scheduleMaster = GetScheduleMasters(agencyId, clinicId, startDate, endDate)

                ' The loop includes both end dates, the same way as in DefineGroupClassSchedule.
                ' An end date before the start date gives a negative count, and the loop does not
                ' run.
                For dayIndex As Integer = 0 To DateDiff(DateInterval.Day, startDate, endDate)
                    validDate = DateAdd(DateInterval.Day, dayIndex, startDate)

                    ' The flag is set on every pass, so it stays False only when the loop body
                    ' never runs.
                    If hasValidDate = False Then hasValidDate = True

                    ' check if the business day is marked as a holiday
                    dateRequirement = New Filters
                    ' The holiday and business day checks here match on the date alone, with no
                    ' agency or clinic filter.
                    dateRequirement.Add(New Filter("HolidayDate", OperatorType.Equal, validDate), ComparerType.And)

                    If Not scheduleMaster.Holidays.Contains(dateRequirement) Then

                        'check if active date is marked as a business day
                        businessDayRequirement = New Filters
                        businessDayRequirement.Add(New Filter("BusinessDate", OperatorType.Equal, validDate), ComparerType.And)

                        If scheduleMaster.BusinessDays.Contains(businessDayRequirement) Then

                            'obtain the available resource schedules for the active date
                            availabilityDateRequirement = New Filters
                            availabilityDateRequirement.Add(New Filter("AvailabilityDate", OperatorType.Equal, validDate), ComparerType.And)

                            ' The target's blocks are searched once per date and are not searched
                            ' again after copies. As a result, every source block on a date with
                            ' no target blocks is copied, not just the first one.
                            targetResourceSchedule = targetListResourceSchedule.Search(availabilityDateRequirement)
                            sourceResourceSchedules = sourceListResourceSchedule.Search(availabilityDateRequirement)

                            ' Each source block is handled on its own: it is either checked
                            ' against every existing target block or copied to the target.
                            For Each sourceResource In sourceResourceSchedules
                                'check if there's an availability schedule for the target resource
                                If targetResourceSchedule IsNot Nothing AndAlso targetResourceSchedule.Count > 0 Then
                                    'check if there are conflicting hours in both target time and source time
                                    For Each targetResource In targetResourceSchedule
                                        ' Each overlapping pair of target and source blocks adds
                                        ' one message. A source block that overlaps none of the
                                        ' target's blocks is neither copied nor logged.
                                        If ConflictingHours(targetResource.StartTime, targetResource.EndTime, sourceResource.StartTime, sourceResource.EndTime) Then
                                            sb = New Text.StringBuilder()
                                            sb.Append(validDate.ToShortDateString)
                                            sb.Append("-")
                                            sb.Append(GetLog(6D))

                                            logItem = New LogItem
                                            logItem.EventText = sb.ToString
                                            _log.Add(logItem)
                                        End If
                                    Next
                                Else
                                    'set the resourceId to the targetResourceID Parameter
                                    newSchedule = New ResourceSchedule()
                                    ' The target resource id is set after CopyValues, so the
                                    ' copied block is saved under the target rather than the
                                    ' source.
                                    CopyValues(newSchedule, sourceResource)
                                    newSchedule.AppointmentResourceId = targetResourceId

                                    ' Each copy is saved right away, and no transaction is opened
                                    ' in this method.
                                    SaveResourceSchedule(newSchedule, "")

                                    sb = New Text.StringBuilder()
                                    sb.Append(validDate.ToShortDateString)
                                    sb.Append("-")
                                    sb.Append(GetLog(31D))

                                    logItem = New LogItem
                                    logItem.EventText = sb.ToString
                                    _log.Add(logItem)
                                End If
                            Next
                        Else
                            ' The date is not a holiday but is not a business day, so nothing is
                            ' copied for it.
                            sb = New Text.StringBuilder()
                            logItem = New LogItem
                            sb.Append(validDate.ToShortDateString)
                            sb.Append("-")
                            sb.Append(GetLog(0D))

                            logItem.EventText = sb.ToString
                            _log.Add(logItem)
                        End If
                    Else
                        ' Holidays are logged, and no blocks are copied on them.
                        sb = New Text.StringBuilder()
                        logItem = New LogItem
                        sb.Append(validDate.ToShortDateString)
                        sb.Append("-")
                        sb.Append(GetLog(3D))

                        logItem.EventText = sb.ToString
                        _log.Add(logItem)
                    End If
                Next

                ' This branch is reached only when the loop did not run, which happens when
                ' endDate is before startDate.
                If Not hasValidDate Then
                    sb = New Text.StringBuilder()
                    ' The dates are appended with their default string form, unlike the MM/dd/yyyy
                    ' format used in the summary below.
                    sb.Append(startDate)
                    sb.Append("-")
                    sb.Append(endDate)
                    sb.Append(GetLog(10D))

                    logItem = New LogItem
                    logItem.EventText = sb.ToString

                    _log.Add(logItem)
                    logItem = Nothing
                Else
                    logItem = New LogItem
                    Dim _message As String

                    ' The summary's {Begin} and {End} placeholders are filled with MM/dd/yyyy
                    ' dates, while the per-day lines above use short dates.
                    _message = GetLog(7D).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
                    _message = _message.Replace("{End}", Format(endDate, "MM/dd/yyyy"))
                    logItem.EventText = _message

                    _log.Add(logItem)
                    logItem = Nothing
                End If

                'set the references to nothing
                targetResourceSchedule = Nothing
                ' These lines clear the local references to the loaded collections and filters
                ' before the Log is returned.
                sourceResourceSchedules = Nothing
                businessDayRequirement = Nothing
                dateRequirement = Nothing
                availabilityDateRequirement = Nothing
                sourceListResourceSchedule = Nothing
                targetListResourceSchedule = Nothing
                scheduleMaster = Nothing

                Return _log
            Catch ex As Exception
                ' Exceptions are passed on, and no partial Log is returned. Blocks already saved
                ' for earlier dates are not undone here.
                Throw ex
            End Try
        End Function

#End Region

    End Class
End Namespace
