' Calendar maintenance for clinics: it clears or deletes appointments and class enrollments, saves
' default durations, copies business days and hours from one clinic to another, and creates or
' edits resource availability slots. Every method works through the shared DBHelper, and its
' Finally block closes DBHelper's connection only when no transaction is open, so a caller holding
' a transaction keeps its connection. The bulk methods load ScheduleMasters for a clinic and date
' range once, test its Holidays, BusinessDays and BusinessHours collections in memory with
' Filters, then save, and return a Common.Log with one line per date. Whether a resource slot may
' be added is decided by ConflictingHours against that resource's existing schedules on the same
' day.
Imports System.Text
Imports DRALENIA.BPDS

Namespace WIC.Calendar
Partial Public Class CalendarManager
    Inherits Common.BusinessManagerBase

#Region "Public Methods"

    ''' <summary>
    ''' Deletes every appointment that matches the business day, clinic and agency exactly; all
    ''' three filters must hold, so appointments for other clinics or agencies on that date are
    ''' kept.
    ''' </summary>
    Private Sub ClearAppointment(ByVal BussinessDay As Date, ByVal clinicId As String, ByVal agencyID As String)
        Dim appointments As New Appointments
        Dim filters As New DataAccess.Filters
        Dim appointment As Appointment

        Try
            ' The Filter takes the And operator and the Add call takes the Equal comparer, and
            ' each filter in this file is built with that argument order.
            filters.Add(New DataAccess.Filter("ApptDate", DataAccess.OperatorType.[And], BussinessDay), DataAccess.ComparerType.Equal)
            filters.Add(New DataAccess.Filter("ClinicId", DataAccess.OperatorType.[And], clinicId), DataAccess.ComparerType.Equal)
            filters.Add(New DataAccess.Filter("AgencyId", DataAccess.OperatorType.[And], agencyID), DataAccess.ComparerType.Equal)
            ' Search fills the appointments collection in place from the mapping; an empty result
            ' simply makes the delete loop run zero times.
            DBHelper.Search(Mapping.AppointmentMapping.GetMappings, appointments, filters)
            ' Rows are deleted one at a time with no transaction opened here, so if a delete
            ' throws, the rows already deleted stay deleted unless the caller wraps the call in
            ' its own transaction.
            For Each appointment In appointments
                DBHelper.Delete(appointment)
            Next
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            appointments = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes either a single appointment or a class enrollment by id inside one transaction; for
    ''' an enrollment it also frees one seat on its class schedule.
    ''' </summary>
    Public Sub DeleteAppointment(ByVal type As ScheduleTypeEnum, ByVal id As Integer)
        Try
            DBHelper.BeginTrans()
            If type = ScheduleTypeEnum.stAppointment Then
                Dim appointment As New Appointment
                appointment.AppointmentId = id
                ' Only the key is set before Load; if the object is still IsNew afterwards, no
                ' matching row was found, and the transaction is rolled back without deleting
                ' anything.
                DBHelper.Load(CType(appointment, BusinessObject))
                If Not appointment.IsNew Then
                    DBHelper.Delete(appointment)
                    appointment = Nothing
                    DBHelper.CommitTrans()
                Else
                    DBHelper.RollbackTrans()
                End If
            Else

                ' Any type other than stAppointment is handled as a class enrollment, so the id is
                ' read as an EnrollmentId.
                Dim enrollment As New ClassEnrollment
                Dim schedule As New ClassSchedule
                enrollment.EnrollmentId = id
                DBHelper.Load(CType(enrollment, BusinessObject))
                If Not enrollment.IsNew Then
                    DBHelper.Delete(enrollment)
                    ' The class schedule is looked up from the deleted enrollment's
                    ' ClassScheduleId, so the enrollment's fields are read after Delete and before
                    ' the commit.
                    schedule.ClassScheduleId = enrollment.ClassScheduleId
                    DBHelper.Load(CType(schedule, BusinessObject))
                    If Not schedule.IsNew Then
                        ' SeatFilled is decremented in the same transaction as the delete, so the
                        ' seat count and the enrollment stay consistent; for example, a schedule
                        ' with SeatFilled 5 is saved with 4.
                        schedule.SeatFilled -= 1
                        DBHelper.Save(schedule)
                        enrollment = Nothing
                        schedule = Nothing
                    End If
                    ' The commit runs even when the class schedule is not found, so the enrollment
                    ' is still deleted in that case and no seat count changes.
                    DBHelper.CommitTrans()
                Else
                    DBHelper.RollbackTrans()
                End If

            End If
        Catch ex As Exception
            ' Any failure after BeginTrans rolls back both the delete and the seat update before
            ' the exception is rethrown.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the search built from the two NotEqual filters on AppointmentId and
    ''' ResourceId yields at least one appointment, and False when it yields none.
    ''' </summary>
    Public Function HasAppointments(ByVal appointmentId As Integer, ByVal appointmentResourceId As Integer) As Boolean
        Dim appointments As New Appointments
        Dim filters As New DataAccess.Filters

        Try
            filters.Add(New DataAccess.Filter("AppointmentId", DataAccess.OperatorType.NotEqual, appointmentId), DataAccess.ComparerType.And)
            filters.Add(New DataAccess.Filter("ResourceId", DataAccess.OperatorType.NotEqual, appointmentResourceId), DataAccess.ComparerType.And)
            DBHelper.Search(Mapping.AppointmentMapping.GetMappings, appointments, filters)
            If appointments.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Saves only the durations whose PropertyValuesHaveChanged reports True, so unchanged rows
    ''' cause no database writes, and it returns the same collection it was given.
    ''' </summary>
    Public Function SaveDefaultDurations(ByVal defaultDurations As DefaultDurations) As DefaultDurations
        Try
            ' No transaction is opened here, so if one Save throws, the durations saved before it
            ' stay saved.
            For Each defaultDuration As DefaultDuration In defaultDurations
                If defaultDuration.PropertyValuesHaveChanged() Then
                    DBHelper.Save(defaultDuration)
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
        Return defaultDurations
    End Function

    ''' <summary>
    ''' Copies the source clinic's business days, and the business hours on those days, into the
    ''' target clinic for the range, skipping dates that are a holiday or already a business day at
    ''' the target, and logs one line per source day.
    ''' </summary>
    Public Function CopyClinicSchedule(agencyId As String, ByVal sourceClinicId As String, ByVal targetClinicId As String, ByVal startDate As Date, ByVal endDate As Date) As Common.Log
        ' Both clinics' masters are loaded once, before any copy, so the target checks below use
        ' the target's state as it was at the start and do not see days added during this call.
        Dim sourceSchedulMasters As ScheduleMasters = GetScheduleMasters(agencyId, sourceClinicId, startDate, endDate)
        Dim targetSchedulMasters As ScheduleMasters = GetScheduleMasters(agencyId, targetClinicId, startDate, endDate)
        Dim currentBusinessDayFilters As DataAccess.Filters
        Dim filters As DataAccess.Filters
        Dim log As New Common.Log
        Dim sb As StringBuilder = New StringBuilder
        Dim logItem As Common.LogItem
        Dim businessDayCopy As BusinessDay
        Dim businessHourCopy As BusinessHour

        filters = New DataAccess.Filters()
        sb = New StringBuilder
        logItem = New Common.LogItem
        ' The log always opens with this GetLog text followed by a dashed separator line, even
        ' when the source has no business days.
        sb.Append(GetLog(85))
        logItem.EventText = sb.ToString
        log.Add(logItem)
        logItem = New Common.LogItem
        logItem.EventText = "---------------------------------------------------------------------"
        log.Add(logItem)

        Try
            For Each businessDay As BusinessDay In sourceSchedulMasters.BusinessDays
                currentBusinessDayFilters = New DataAccess.Filters()
                currentBusinessDayFilters.Add(New DataAccess.Filter("HolidayDate", DataAccess.OperatorType.[And], businessDay.BusinessDate), DataAccess.ComparerType.Equal)
                filters = New DataAccess.Filters()
                filters.Add(New DataAccess.Filter("BusinessDate", DataAccess.OperatorType.[And], businessDay.BusinessDate), DataAccess.ComparerType.Equal)
                ' A target holiday on the same date wins over the business-day check, so such a
                ' date is logged and never copied.
                If targetSchedulMasters.Holidays.Contains(currentBusinessDayFilters) Then
                    sb = New StringBuilder
                    logItem = New Common.LogItem
                    sb.Append(Format(businessDay.BusinessDate, "MM/dd/yyyy"))
                    sb.Append(" - ")
                    sb.Append(GetLog(3))
                    logItem.EventText = sb.ToString
                    log.Add(logItem)
                ElseIf targetSchedulMasters.BusinessDays.Contains(filters) Then
                    sb = New StringBuilder
                    logItem = New Common.LogItem
                    sb.Append(Format(businessDay.BusinessDate, "MM/dd/yyyy"))
                    sb.Append(" - ")
                    sb.Append(GetLog(4))
                    logItem.EventText = sb.ToString
                    log.Add(logItem)
                Else
                    ' The new business day keeps the source date but takes the target agency and
                    ' clinic; only these four fields are set on it.
                    businessDayCopy = New BusinessDay
                    businessDayCopy.AgencyId = agencyId
                    businessDayCopy.ClinicId = targetClinicId
                    businessDayCopy.BusinessDate = businessDay.BusinessDate
                    filters = New DataAccess.Filters()
                    ' This filter picks only the source hours that fall on this business date, out
                    ' of the whole range loaded into sourceSchedulMasters.
                    filters.Add(New DataAccess.Filter("BusinessDate", DataAccess.OperatorType.[And], businessDay.BusinessDate), DataAccess.ComparerType.Equal)
                    DBHelper.Save(businessDayCopy)
                    businessDayCopy = Nothing

                    ' Each source hour becomes a new target record with only its date, start and
                    ' end time copied, so a day with two hour blocks yields two saved BusinessHour
                    ' rows.
                    For Each businessHour As BusinessHour In sourceSchedulMasters.BusinessHours.Search(filters)
                        businessHourCopy = New BusinessHour
                        businessHourCopy.BusinessDate = businessHour.BusinessDate
                        businessHourCopy.AgencyId = agencyId
                        businessHourCopy.ClinicId = targetClinicId
                        businessHourCopy.StartTime = businessHour.StartTime
                        businessHourCopy.EndTime = businessHour.EndTime
                        DBHelper.Save(businessHourCopy)
                        businessHourCopy = Nothing
                    Next
                    sb = New StringBuilder
                    logItem = New Common.LogItem
                    sb.Append(Format(businessDay.BusinessDate, "MM/dd/yyyy"))
                    sb.Append(" - ")
                    sb.Append(GetLog(16))
                    logItem.EventText = sb.ToString
                    log.Add(logItem)
                End If
            Next

            sb = New StringBuilder
            logItem = New Common.LogItem
            ' The closing GetLog text has its {Begin} and {End} placeholders replaced by the range
            ' dates in MM/dd/yyyy form.
            Dim temp As String = Me.GetLog(12).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
            temp = temp.Replace("{End}", Format(endDate, "MM/dd/yyyy"))
            logItem.EventText = temp
            log.Add(logItem)
            Return log
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            currentBusinessDayFilters = Nothing
            logItem = Nothing
            sourceSchedulMasters = Nothing
            targetSchedulMasters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds one availability slot from startTime to endTime for each selected resource on every
    ''' qualifying date in the range that passes the holiday, business-day and business-hour checks,
    ''' and returns a log of every date that was skipped or in conflict.
    ''' </summary>
    Public Function DefineResourceSchedules(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal startTime As String, ByVal endTime As String, ByVal selectedResourceIds As ArrayList) As Common.Log
        Dim schedulMasters As ScheduleMasters = GetScheduleMasters(agencyId, clinicid, startDate, endDate)
        Dim filters As DataAccess.Filters
        Dim valid As Boolean
        Dim log As New Common.Log
        Dim logItem As Common.LogItem
        ' logEmpty is set True as soon as any date in the range qualifies; if it is still False
        ' after the loop, a fallback line is written to the log.
        Dim logEmpty As Boolean = False
        Dim resourceSchedules As ResourceSchedules = New ResourceSchedules

        Try
            logItem = New Common.LogItem
            Dim sb As StringBuilder = New StringBuilder
            sb.Append(GetLog(20))
            logItem.EventText = sb.ToString
            log.Add(logItem)
            logItem = New Common.LogItem
            sb = New StringBuilder
            sb.Append("------------------------------------------------")
            logItem.EventText = sb.ToString
            log.Add(logItem)

            'create resource schedule 
            With schedulMasters
                ' The loop includes both ends: dates two days apart give DateDiff 2, so i runs 0,
                ' 1 and 2 and three dates are checked; when endDate is before startDate, it runs
                ' zero times.
                For i As Integer = 0 To CInt(DateDiff(DateInterval.Day, startDate, endDate))
                    Dim currentDate As Date = DateAdd(DateInterval.Day, CDbl(i), startDate)
                    ' IsQualifyingDay matches the date against the selected weeks and days; dates
                    ' that fail it are skipped silently, with no log line.
                    If CalendarUtils.IsQualifyingDay(currentDate, selectedWeeks, selectedDays) Then
                        If Not logEmpty Then
                            logEmpty = True
                        End If
                        'filter for holidays on this date
                        filters = New DataAccess.Filters()
                        filters.Add(New DataAccess.Filter("HolidayDate", DataAccess.OperatorType.[And], currentDate), DataAccess.ComparerType.Equal)
                        ' The checks run in order: holiday, then business day, then whether
                        ' business hours exist, then whether the slot fits within those hours; the
                        ' first check that fails writes its own GetLog line for the date.
                        If Not schedulMasters.Holidays.Contains(filters) Then
                            'filter for business day on this date
                            filters = New DataAccess.Filters()
                            filters.Add(New DataAccess.Filter("BusinessDate", DataAccess.OperatorType.[And], currentDate), DataAccess.ComparerType.Equal)
                            If schedulMasters.BusinessDays.Contains(filters) Then
                                If schedulMasters.BusinessHours.Contains(filters) Then
                                    ' Only the business hours on this date are passed to
                                    ' IsValidBusinessHourRange, which tests the requested start
                                    ' and end times against them.
                                    If CalendarUtils.IsValidBusinessHourRange(CType(schedulMasters.BusinessHours.Search(filters), BusinessHours), startTime, endTime) Then
                                        For xi As Integer = 0 To selectedResourceIds.Count - 1
                                            ' The existing schedules are reloaded for one resource
                                            ' and one day at a time, so slots saved earlier in
                                            ' this call are seen when later dates are checked.
                                            resourceSchedules = Me.GetResourceSchedules(agencyId, clinicid, currentDate, currentDate, CInt(selectedResourceIds(xi)))
                                            filters = New DataAccess.Filters()
                                            filters.Add(New DataAccess.Filter("AvailabilityDate", DataAccess.OperatorType.[And], currentDate), DataAccess.ComparerType.Equal)
                                            filters.Add(New DataAccess.Filter("StartTime", DataAccess.OperatorType.[And], startTime), DataAccess.ComparerType.Equal)
                                            ' A slot that already starts at the same time on that
                                            ' day is logged as a conflict even if its end time
                                            ' differs.
                                            If Not resourceSchedules.Contains(filters) Then
                                                ' valid starts True, so a resource with no schedules
                                                ' that day passes straight to the insert; one
                                                ' overlap from ConflictingHours is enough to stop
                                                ' the loop and reject the slot.
                                                valid = True
                                                For Each rs As ResourceSchedule In resourceSchedules
                                                    If ConflictingHours(startTime, endTime, rs.StartTime, rs.EndTime) Then
                                                        valid = False
                                                        Exit For
                                                    Else
                                                        valid = True
                                                    End If
                                                Next
                                                If valid Then
                                                    'OK TO INSERT ITEM
                                                    Dim resourceSchedule As New ResourceSchedule
                                                    resourceSchedule.AgencyId = agencyId
                                                    resourceSchedule.AppointmentResourceId = CInt(selectedResourceIds(xi))
                                                    resourceSchedule.AvailabilityDate = currentDate
                                                    resourceSchedule.ClinicId = clinicid
                                                    resourceSchedule.EndTime = endTime
                                                    resourceSchedule.StartTime = startTime
                                                    ' New slots are always created with
                                                    ' AvailabilityColumns set to 1, and the times are
                                                    ' stored exactly as the strings passed in.
                                                    resourceSchedule.AvailabilityColumns = 1
                                                    DBHelper.Save(resourceSchedule)
                                                    resourceSchedule = Nothing
                                                Else
                                                    'LOG CONFLICT
                                                    logItem = New Common.LogItem
                                                    sb = New StringBuilder
                                                    sb.Append(Format(currentDate, "MM/dd/yyyy"))
                                                    sb.Append(" - ")
                                                    sb.Append(GetLog(6))
                                                    logItem.EventText = sb.ToString
                                                    log.Add(logItem)
                                                End If
                                            Else
                                                'LOG CONFLICT
                                                logItem = New Common.LogItem
                                                sb = New StringBuilder
                                                sb.Append(Format(currentDate, "MM/dd/yyyy"))
                                                sb.Append(" - ")
                                                sb.Append(GetLog(6))
                                                logItem.EventText = sb.ToString
                                                log.Add(logItem)
                                            End If
                                        Next
                                    Else
                                        logItem = New Common.LogItem
                                        sb = New StringBuilder
                                        sb.Append(Format(currentDate, "MM/dd/yyyy"))
                                        sb.Append(" - ")
                                        sb.Append(GetLog(21))
                                        logItem.EventText = sb.ToString
                                        log.Add(logItem)
                                    End If
                                Else
                                    logItem = New Common.LogItem
                                    sb = New StringBuilder
                                    sb.Append(Format(currentDate, "MM/dd/yyyy"))
                                    sb.Append(" - ")
                                    sb.Append(GetLog(86))
                                    logItem.EventText = sb.ToString
                                    log.Add(logItem)
                                End If
                            Else
                                logItem = New Common.LogItem
                                sb = New StringBuilder
                                sb.Append(Format(currentDate, "MM/dd/yyyy"))
                                sb.Append(" - ")
                                sb.Append(GetLog(0))
                                logItem.EventText = sb.ToString
                                log.Add(logItem)
                            End If
                        Else
                            logItem = New Common.LogItem
                            sb = New StringBuilder
                            sb.Append(Format(currentDate, "MM/dd/yyyy"))
                            sb.Append(" - ")
                            sb.Append(GetLog(3))
                            ' Only the holiday line ends with an extra line break, unlike the
                            ' other per-date lines.
                            sb.Append(vbCrLf)
                            logItem.EventText = sb.ToString
                            log.Add(logItem)
                        End If
                    End If
                Next
            End With


            If Not logEmpty Then
                sb = New StringBuilder
                ' When no date qualified, this builds a single log item that repeats GetLog(0)
                ' once per day in the range; for a reversed range the loop runs zero times and the
                ' item's text is empty.
                For i As Integer = 0 To CInt(DateDiff(DateInterval.Day, startDate, endDate))
                    sb.Append(GetLog(0))
                Next
                logItem = New Common.LogItem
                logItem.EventText = sb.ToString
                log.Add(logItem)
                logItem = Nothing
            End If

            logItem = New Common.LogItem
            ' The final line always follows, with {Begin} and {End} replaced by the range dates in
            ' MM/dd/yyyy form.
            Dim temp As String = Me.GetLog(1).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
            temp = temp.Replace("{End}", Format(endDate, "MM/dd/yyyy"))
            logItem.EventText = temp
            log.Add(logItem)
            logItem = Nothing

            Return log
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            schedulMasters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Validates the schedule against the same resource's other slots on that day, then inserts it
    ''' if it is new, or replaces the row stored under originalStartTime if it is not, and returns
    ''' the saved object.
    ''' </summary>
    Public Function SaveResourceSchedule(ByVal resourceSchedule As ResourceSchedule, Optional ByVal originalStartTime As String = "") As ResourceSchedule
        Dim valid As Boolean
        Dim resourceSchedules As ResourceSchedules = New ResourceSchedules
        Dim filters As DataAccess.Filters = New DataAccess.Filters()

        Try
            resourceSchedules = Me.GetResourceSchedules(resourceSchedule.AgencyId, resourceSchedule.ClinicId, resourceSchedule.AvailabilityDate, resourceSchedule.AvailabilityDate, resourceSchedule.AppointmentResourceId)

            ' If any slot that day already has exactly the same start and end time, valid keeps
            ' its default of False, and the schedule is returned without being saved.
            filters.Add(New DataAccess.Filter("StartTime", DataAccess.OperatorType.[And], resourceSchedule.StartTime), DataAccess.ComparerType.Equal)
            filters.Add(New DataAccess.Filter("EndTime", DataAccess.OperatorType.[And], resourceSchedule.EndTime), DataAccess.ComparerType.Equal)
            If Not resourceSchedules.Contains(filters) Then
                valid = True
                For Each rs As ResourceSchedule In resourceSchedules
                    'if different start time from original and hours conflict
                    If rs.StartTime <> originalStartTime Then
                        If ConflictingHours(resourceSchedule.StartTime, resourceSchedule.EndTime, rs.StartTime, rs.EndTime) Then
                            valid = False
                            Exit For
                        End If
                    End If
                Next
            End If

            If valid Then
                If resourceSchedule.IsNew Then
                    DBHelper.Save(resourceSchedule)
                Else
                    ' temp gets only agency, clinic, resource, date and the original start time
                    ' before Load, so the stored row is found by those fields; a changed start
                    ' time is therefore saved as a delete followed by an insert.
                    Dim temp As New ResourceSchedule
                    With temp
                        .AgencyId = resourceSchedule.AgencyId
                        .ClinicId = resourceSchedule.ClinicId
                        .AppointmentResourceId = resourceSchedule.AppointmentResourceId
                        .AvailabilityDate = resourceSchedule.AvailabilityDate
                        .StartTime = originalStartTime
                    End With
                    ' The delete and the re-insert share one transaction, so a failed insert is
                    ' rolled back in the Catch, which restores the original slot.
                    DBHelper.BeginTrans()
                    DBHelper.Load(CType(temp, BusinessObject))
                    DBHelper.Delete(temp)
                    temp = New ResourceSchedule
                    With temp
                        .AgencyId = resourceSchedule.AgencyId
                        .ClinicId = resourceSchedule.ClinicId
                        .AppointmentResourceId = resourceSchedule.AppointmentResourceId
                        .AvailabilityDate = resourceSchedule.AvailabilityDate
                        .StartTime = resourceSchedule.StartTime
                        .EndTime = resourceSchedule.EndTime
                        .AvailabilityColumns = resourceSchedule.AvailabilityColumns
                    End With
                    DBHelper.Save(temp)
                    DBHelper.CommitTrans()
                    ' The caller receives the new object built from the edited values, not the
                    ' instance it passed in.
                    resourceSchedule = temp
                End If
            End If

            Return resourceSchedule
        Catch ex As Exception
            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the given schedule directly, with no existence check or conflict check, and it opens
    ''' no transaction of its own.
    ''' </summary>
    Public Sub DeleteResourceSchedule(ByVal resourceSchedule As ResourceSchedule)
        Try
            DBHelper.Delete(resourceSchedule)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Sub

#End Region

End Class
End Namespace
