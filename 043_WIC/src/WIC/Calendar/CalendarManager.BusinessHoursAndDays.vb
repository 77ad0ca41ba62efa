' Calendar maintenance for an agency and clinic: it clears resource schedules, copies one business
' day's hours onto other dates, defines business hours over a date range, and saves or deletes
' holidays, business days, appointment types and appointment resources. The three range operations
' share one pattern: load the ScheduleMasters for the range once, visit each day from start to
' end, skip days that CalendarUtils.isQualifyingDay rejects for the chosen weeks and days, then
' check the day against the preloaded Holidays and BusinessDays before acting. Each range
' operation returns a Log of per-date messages followed by a summary line. Every persistence
' method closes the shared DBHelper connection only when no transaction is open, so calls made
' inside ReplicateBusinessDay's transaction keep using the same open connection until its commit
' or rollback.
Imports CvNetSqlAccess
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Calendar.Mapping
Imports WIC.Security

Namespace WIC.Calendar
Partial Public Class CalendarManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Deletes the selected resource's availability on each qualifying business date in the range,
    ''' but leaves a date alone and logs why when it is a holiday, is not a defined business day,
    ''' has classes, or already has appointments for that resource.
    ''' </summary>
    Public Function ClearResourceSchedules(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer) As Log
        Dim log As Log = New Log
        Dim logItem As LogItem
        Dim eventText As System.Text.StringBuilder = New System.Text.StringBuilder
        Dim classSchedules As ClassScheduleListItems = New ClassScheduleListItems
        Dim classSchedule As ClassSchedule
        Dim filters As Filters
        Dim scheduleMasters As ScheduleMasters
        Dim isDatesProcessed As Boolean
        Dim log_msg As String

        logItem = New LogItem
        ' The log opens with a GetLog header message and a separator line, so the caller gets a
        ' heading even when no date qualifies.
        logItem.EventText = GetLog(22)
        log.Add(logItem)

        logItem = New LogItem
        logItem.EventText = "-----------------------------------------------------------------"
        log.Add(logItem)

        Try
            ' Holidays, business days, classes and resource schedules are each fetched once for
            ' the whole range and then searched in memory per date, rather than queried again for
            ' every day.
            scheduleMasters = GetScheduleMasters(agencyId, clinicid, startDate, endDate)
            isDatesProcessed = False
            ' GetClassSchedules adds the resource filter only when selectedResourceId is greater
            ' than zero, so with zero any resource's class on a date blocks clearing that date.
            Dim allClassSchedulesObj As ClassSchedules = GetClassSchedules(agencyId, clinicid, selectedResourceId, startDate, endDate)
            ' Fetched by agency, clinic and dates only, without a resource filter, which is why
            ' the per-date search below adds the resource id.
            Dim resourceSchedulesObj As ResourceSchedules = GetResourceSchedules(agencyId, clinicid, startDate, endDate)

            With scheduleMasters
                ' DateDiff counts whole days and the loop below includes both ends: a start of the
                ' 1st and an end of the 3rd gives total 2 and visits the 1st, 2nd and 3rd. If
                ' endDate is before startDate the total is negative, no date is visited and the
                ' not-processed summary is logged.
                Dim total As Integer = DateDiff(DateInterval.Day, startDate, endDate)
                Dim iCount As Integer

                For iCount = 0 To total
                    Dim processDate As Date = DateAdd(DateInterval.Day, CDbl(iCount), startDate)

                    If CalendarUtils.isQualifyingDay(processDate, selectedWeeks, selectedDays) Then

                        ' Records that at least one date passed the week and day selection; it
                        ' decides which summary message closes the log.
                        If isDatesProcessed = False Then isDatesProcessed = True

                        ' Check for holiday
                        filters = New Filters
                        filters.Add(New Filter("HolidayDate", OperatorType.Equal, processDate), ComparerType.Equals)

                        ' Holidays are checked first, so a date that is both a holiday and a
                        ' business day gets only the holiday message.
                        If (.Holidays.Contains(filters) = False) Then
                            ' Check for businessDate
                            filters = New Filters
                            filters.Add(New Filter("BusinessDate", OperatorType.Equal, processDate), ComparerType.Equals)

                            If .BusinessDays.Contains(filters) Then
                                'Check for applicable classes
                                filters = New Filters
                                filters.Add(New Filter("ClassDate", OperatorType.Equal, processDate), ComparerType.Equals)
                                ' Any class on the date stops the clearing for that day; the
                                ' GetLog message is reworded by replacing "appointments" with
                                ' "classes".
                                If allClassSchedulesObj.Search(filters).Count > 0 Then
                                    logItem = New LogItem
                                    eventText = New System.Text.StringBuilder
                                    eventText.Append(processDate.ToShortDateString())
                                    eventText.Append(" - ")
                                    eventText.Append(GetLog(89).Replace("appointments", "classes"))
                                    logItem.EventText = eventText.ToString
                                    log.Add(logItem)
                                Else
                                    'Check for scheduled appointments during the processDate & resourceId.
                                    If Not AppointmentsScheduledForResource(agencyId, clinicid, processDate, selectedResourceId, False) Then
                                        ' These filters narrow the preloaded set to the one date
                                        ' and the selected resource; agency and clinic are
                                        ' repeated even though the set was already loaded for
                                        ' them.
                                        filters = New Filters
                                        filters.Add(New Filter("AvailabilityDate", OperatorType.Equal, processDate), ComparerType.Equals)
                                        filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, selectedResourceId), ComparerType.Equals)
                                        filters.Add(New Filter("AgencyID", OperatorType.Equal, agencyId), ComparerType.Equals)
                                        filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicid), ComparerType.Equals)
                                        ' DirectCast needs Search to return a ResourceSchedules
                                        ' instance; any other result type throws
                                        ' InvalidCastException.
                                        Dim resourceSchedules As ResourceSchedules = DirectCast(resourceSchedulesObj.Search(filters), ResourceSchedules)
                                        For Each resourceSchedule As ResourceSchedule In resourceSchedules
                                            ' This method opens no transaction of its own around
                                            ' these deletions, so dates already cleared are not
                                            ' undone if a later date throws.
                                            DeleteResourceSchedule(resourceSchedule)
                                        Next
                                    Else
                                        'Log message for appointment is scheduled
                                        logItem = New LogItem
                                        eventText = New System.Text.StringBuilder
                                        eventText.Append(processDate.ToShortDateString())
                                        eventText.Append(" - ")
                                        ' The same GetLog message used for classes is reused here
                                        ' with "date" replaced by "resource".
                                        eventText.Append(GetLog(89).Replace("date", "resource"))
                                        logItem.EventText = eventText.ToString
                                        log.Add(logItem)
                                    End If
                                End If
                            Else
                                'Business Date Error Log
                                logItem = New LogItem
                                eventText = New System.Text.StringBuilder
                                eventText.Append(processDate.ToShortDateString())
                                eventText.Append(" - ")
                                'If the business date is not defined then implicitly its a business day.
                                'So disabling this option is not necessary.
                                eventText.Append(GetLog(0))
                                ' Reached for a qualifying, non-holiday date with no BusinessDays
                                ' entry; nothing is deleted for such a date.
                                logItem.EventText = eventText.ToString
                                log.Add(logItem)
                            End If
                        Else
                            logItem = New LogItem
                            eventText = New System.Text.StringBuilder
                            eventText.Append(processDate.ToShortDateString())
                            eventText.Append(" - ")
                            ' The holiday branch only logs, leaving the date's schedules
                            ' untouched.
                            eventText.Append(GetLog(3))
                            logItem.EventText = eventText.ToString
                            log.Add(logItem)
                        End If
                    End If
                Next
            End With

            logItem = New LogItem
            If isDatesProcessed = False Then

                ' The {Begin} and {End} placeholders are filled with MM/dd/yyyy dates; when no
                ' date qualified, this message replaces the per-date lines as the result.
                log_msg = GetLog(24).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
                log_msg = log_msg.Replace("{End}", Format(endDate, "MM/dd/yyyy"))
                logItem.EventText = log_msg
                log.Add(logItem)

            Else
                log_msg = GetLog(23).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
                log_msg = log_msg.Replace("{End}", Format(endDate, "MM/dd/yyyy"))
                logItem.EventText = log_msg
                log.Add(logItem)
            End If
            ' Clearing these references only drops them; the Log built above is still returned.
            logItem = Nothing
            scheduleMasters = Nothing

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            classSchedules = Nothing
        End Try

        ' Any exception is rethrown from the Catch, so the caller gets either the complete log or
        ' an exception, never a partial log.
        Return log
    End Function


#Region "DefaultDurations"
    ''' <summary>
    '''     Returns default durations for each appointment type
    ''' </summary>
    Public Function GetDefaultDurations(ByVal agencyId As String) As DefaultDurations
        ' Only the agency filter is applied, so the result holds every default duration row for
        ' that agency.
        Dim filters As New Filters
        Dim defaultDurations As New DefaultDurations
        Dim securityManager As New SecurityManager
        Dim clinicList As New ClinicListItems

        Try
            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.Equals)
            ' DBHelper.Search fills the defaultDurations collection in place, using
            ' DefaultDurationMapping to map the rows.
            DBHelper.Search(DefaultDurationMapping.GetMappings, defaultDurations, filters)
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            ' The connection is closed only when no transaction is open, so this method can be
            ' called inside another method's transaction without ending it.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return defaultDurations
    End Function

#End Region

#Region "ReplicateBusinessDay"
    ''' <summary>
    ''' Copies the business hours of sourceDate onto every qualifying target date that is neither a
    ''' holiday nor already a business day, creating the BusinessDay and its hours in one
    ''' transaction that is rolled back entirely on any error.
    ''' </summary>
    Public Function ReplicateBusinessDay(ByVal agencyId As String, ByVal clinicId As String, ByVal sourceDate As Date, ByVal targetStartDate As Date, ByVal targetEndDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String) As Log
        Dim resultLog As New Log
        Dim log As Log
        Dim logItem As LogItem
        Dim sb As New System.Text.StringBuilder
        Dim filters As New Filters

        logItem = New LogItem
        logItem.EventText = GetLog(25)
        resultLog.Add(logItem)

        Try

            Dim businessDay As BusinessDay
            ' The source hours are read with sourceDate as both ends of the range, so exactly that
            ' one date's hours are copied.
            Dim sourceBusinessDay As BusinessDay = GetBusinessDay(agencyId, clinicId, sourceDate)
            Dim sourceBusinessHours As BusinessHours = GetBusinessHours(agencyId, clinicId, sourceDate, sourceDate)

            Dim businessHour As BusinessHour
            Dim isProcessed As Boolean
            businessDay = New BusinessDay
            businessHour = New BusinessHour

            isProcessed = False
            ' The target range's holidays and business days are loaded once before the
            ' transaction; dates created inside the loop are not added to this snapshot, but each
            ' date is visited only once.
            Dim scheduleMasters As ScheduleMasters = GetScheduleMasters(agencyId, clinicId, targetStartDate, targetEndDate)

            With scheduleMasters
                Dim total As Integer = DateDiff(DateInterval.Day, targetStartDate, targetEndDate)
                Dim iCount As Integer
                ' The transaction starts before the first save, so every SaveBusinessDay and
                ' SaveBusinessHour in the loop sees inTransaction true and leaves the connection
                ' open until the commit or rollback.
                DBHelper.BeginTrans()
                ' As in the other range methods, the loop visits startDate through endDate
                ' inclusive, e.g. 0 to 6 for a seven-day week.
                For iCount = 0 To total
                    Dim processDate As Date = DateAdd(DateInterval.Day, CDbl(iCount), targetStartDate)
                    If CalendarUtils.isQualifyingDay(processDate, selectedWeeks, selectedDays) Then

                        If Not isProcessed Then
                            isProcessed = True

                        End If

                        filters = New Filters
                        filters.Add(New Filter("HolidayDate", OperatorType.Equal, processDate), ComparerType.Equals)
                        If .Holidays.Contains(filters) = False Then

                            filters = New Filters
                            filters.Add(New Filter("Businessdate", OperatorType.Equal, processDate), ComparerType.Equals)
                            ' Dates that already are business days are logged and skipped, so
                            ' existing hours on a target date are never replaced or merged here.
                            If .BusinessDays.Contains(filters) = False Then

                                businessDay = New BusinessDay
                                businessDay.AgencyId = agencyId
                                businessDay.ClinicId = clinicId
                                businessDay.BusinessDate = processDate
                                ' The BusinessDay row is saved before its hours, so each copied
                                ' hour is stored after the day it belongs to.
                                SaveBusinessDay(businessDay)
                                businessDay = Nothing

                                ' Save the source business hours for the processed date
                                For Each bh As BusinessHour In sourceBusinessHours
                                    businessHour = New BusinessHour
                                    businessHour.AgencyId = agencyId
                                    businessHour.ClinicId = clinicId
                                    businessHour.StartTime = bh.StartTime
                                    businessHour.EndTime = bh.EndTime
                                    businessHour.BusinessDate = processDate
                                    ' Each copied hour goes through SaveBusinessHour, which picks
                                    ' between a plain save and a delete-then-save according to the
                                    ' hour's IsNew flag.
                                    SaveBusinessHour(businessHour)
                                    businessHour = Nothing
                                Next

                                logItem = New LogItem
                                sb = New System.Text.StringBuilder
                                sb.Append(processDate.ToShortDateString())
                                sb.Append("-")
                                sb.Append(GetLog(16))
                                logItem.EventText = sb.ToString
                                resultLog.Add(logItem)
                            Else
                                'log message: Business day already defined
                                logItem = New LogItem
                                sb = New System.Text.StringBuilder
                                sb.Append(processDate.ToShortDateString())
                                sb.Append("-")
                                sb.Append(GetLog(4))
                                logItem.EventText = sb.ToString
                                resultLog.Add(logItem)
                            End If
                        Else
                            logItem = New LogItem
                            sb = New System.Text.StringBuilder
                            sb.Append(processDate.ToShortDateString())
                            sb.Append("-")
                            sb.Append(GetLog(3))
                            logItem.EventText = sb.ToString
                            resultLog.Add(logItem)
                        End If
                    End If
                Next
                ' The commit is reached only if every date in the range processed without an
                ' exception.
                DBHelper.CommitTrans()
            End With

            If Not isProcessed Then
                logItem = New LogItem
                sb = New System.Text.StringBuilder
                ' The range in this message uses each date's default ToString text, not the
                ' MM/dd/yyyy form used in the other summaries.
                sb.Append(targetStartDate.ToString())
                sb.Append("-")
                sb.Append(targetEndDate.ToString())
                sb.Append(GetLog(26))
                logItem.EventText = sb.ToString
                resultLog.Add(logItem)
            Else
                logItem = New LogItem
                Dim log_msg As String = GetLog(11).Replace("{Begin}", Format(targetStartDate, "MM/dd/yyyy"))
                log_msg = log_msg.Replace("{End}", Format(targetEndDate, "MM/dd/yyyy"))
                ' Besides {Begin} and {End}, this summary fills {CurrentDate} with the source date
                ' that was copied.
                log_msg = log_msg.Replace("{CurrentDate}", Format(sourceDate, "MM/dd/yyyy"))
                logItem.EventText = log_msg
                resultLog.Add(logItem)
            End If
            logItem = Nothing
            sourceBusinessDay = Nothing
            sourceBusinessHours = Nothing
            scheduleMasters = Nothing
            ' The result is assigned only after the summary succeeds; an exception skips it and
            ' leaves the method by the rethrow.
            log = resultLog

        Catch ex As Exception
            ' Rolling back here undoes every business day and hour saved in the loop, so a failure
            ' on one date leaves none of the range copied.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            filters = Nothing
            logItem = Nothing
            ' After a commit or rollback no transaction is open, so this check closes the
            ' connection the loop kept open.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return log
    End Function
#End Region


#Region "AppointmentType"
    ''' <summary>
    '''     This is to Insert and Update AppointmentType entity.
    ''' </summary>
    Public Sub SaveAppointmentType(ByVal appointmentType As AppointmentType)
        Try
            ' Insert versus update is decided inside DBHelper.Save; this method adds only the
            ' connection handling.
            DBHelper.Save(appointmentType)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    '''     This is to delete the AppointmentType entity.
    ''' </summary>
    Public Sub DeleteAppointmentType(ByVal appointmentType As AppointmentType)
        Try
            ' Deletion is delegated to DBHelper.Delete with the same
            ' close-only-outside-a-transaction rule as the other persistence methods.
            DBHelper.Delete(appointmentType)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Define_Business_Hours"
    ''' <summary>
    ''' Sets the given start and end time on each qualifying business date in the range; isOverwrite
    ''' decides whether existing hours on a date are removed first, and conflicting hours without
    ''' overwrite leave the date unchanged with a logged message.
    ''' </summary>
    Public Function DefineBusinessHours(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal isOverwrite As Boolean) As Log
        Dim log As New Log
        Dim logItem As New LogItem
        Dim scheduleMasters As ScheduleMasters
        Dim eventText As New Text.StringBuilder
        Dim businessHour As New BusinessHour

        Try

            ' Set first log item
            logItem.EventText = GetLog(27)
            log.Add(logItem)

            ' Set second log item
            logItem = New LogItem()
            logItem.EventText = "-----------------------------------------------------"
            log.Add(logItem)

            ' The preloaded BusinessHours are searched per date below, so hours saved by this run
            ' are not seen again when later dates are checked.
            scheduleMasters = GetScheduleMasters(agencyId, clinicId, startDate, endDate)

            With scheduleMasters

                ' Get end index for date loop
                Dim total As Integer = DateDiff(DateInterval.Day, startDate, endDate)
                Dim isProcessed As Boolean = False
                Dim iCount As Integer
                Dim businessHourFilters As Filters
                Dim newBusinessHour As BusinessHour

                newBusinessHour = New BusinessHour

                For iCount = 0 To total

                    ' Get date
                    Dim processDate As Date = DateAdd(DateInterval.Day, CDbl(iCount), startDate)

                    ' Check for non-skipped day
                    If CalendarUtils.isQualifyingDay(processDate, selectedWeeks, selectedDays) Then

                        ' Set isProcessed qualifyingDates is non-zero
                        If isProcessed = False Then
                            isProcessed = True
                        End If

                        Dim isHoliday As Boolean
                        Dim isBusinessDate As Boolean
                        Dim holidayFilters As Filters

                        ' Check for holiday
                        holidayFilters = New Filters
                        holidayFilters.Add(New Filter("HolidayDate", OperatorType.Equal, processDate), ComparerType.Equals)
                        ' Holiday and business-date checks are both done up front, and the holiday
                        ' result wins in the branch below.
                        isHoliday = .Holidays.Contains(holidayFilters)
                        holidayFilters = Nothing


                        ' Check for business date
                        holidayFilters = New Filters
                        holidayFilters.Add(New Filter("BusinessDate", OperatorType.Equal, processDate), ComparerType.Equals)
                        isBusinessDate = .BusinessDays.Contains(holidayFilters)
                        holidayFilters = Nothing

                        If isHoliday Then

                            eventText = New Text.StringBuilder
                            eventText.Append(Format(processDate, "MM/dd/yyyy"))
                            eventText.Append(" - ")
                            eventText.Append(GetLog(3))
                            logItem = New LogItem
                            logItem.EventText = eventText.ToString
                            log.Add(logItem)

                        ElseIf isBusinessDate Then
                            Dim businessHoursInDB As BusinessHours
                            ' The times are parsed only on a business date, so a non-numeric
                            ' startTime or endTime throws FormatException there but goes unnoticed
                            ' when no date in the range is a business date. A value such as "0800"
                            ' parses to 800.
                            Dim startTimeAsInt As Integer = Integer.Parse(startTime)
                            Dim endTimeAsInt As Integer = Integer.Parse(endTime)

                            ' Check for existing business hours for this business date
                            businessHourFilters = New Filters
                            businessHourFilters.Add(New Filter("BusinessDate", OperatorType.Equal, processDate), ComparerType.Equals)
                            ' CType requires the search result to be a BusinessHours collection;
                            ' the search finds only hours already stored when the range was
                            ' loaded.
                            businessHoursInDB = CType(.BusinessHours.Search(businessHourFilters), BusinessHours)

                            If businessHoursInDB.Count > 0 Then

                                ' Check for conflicts with existing 
                                If IsBusinessHoursConflicting(businessHoursInDB, startTimeAsInt, endTimeAsInt) Then

                                    ' Check for overwrite specified
                                    If isOverwrite Then

                                        ' Delete existing business hours
                                        For Each bh As BusinessHour In businessHoursInDB
                                            ' Overwrite removes every existing hour for the date,
                                            ' not only the conflicting ones, before the single new
                                            ' range is saved.
                                            DeleteBusinessHour(bh)
                                        Next

                                        ' Save new business hour
                                        businessHour = New BusinessHour
                                        businessHour.AgencyId = agencyId
                                        businessHour.ClinicId = clinicId
                                        businessHour.BusinessDate = processDate
                                        businessHour.StartTime = startTime
                                        businessHour.EndTime = endTime
                                        ' Each delete and save here runs outside any transaction,
                                        ' so if the save fails after the deletes the date is left
                                        ' without those hours.
                                        businessHour = SaveBusinessHour(businessHour)
                                        businessHour = Nothing
                                    Else
                                        ' Set error message
                                        eventText = New Text.StringBuilder
                                        eventText.Append(Format(processDate, "MM/dd/yyyy"))
                                        eventText.Append(" - ")
                                        ' Set log item: Business hours conflict with hours already defined
                                        eventText.Append(GetLog(5))
                                        logItem = New LogItem
                                        logItem.EventText = eventText.ToString
                                        log.Add(logItem)
                                    End If
                                Else
                                    ' Check for overwrite specified
                                    If isOverwrite Then
                                        ' Delete existing business hours
                                        For Each bh As BusinessHour In businessHoursInDB
                                            ' Without overwrite, the existing hours are kept and
                                            ' the new non-conflicting range is added next to them,
                                            ' giving the date more than one hour row.
                                            DeleteBusinessHour(bh)
                                        Next
                                    End If
                                    ' save the hours 
                                    newBusinessHour = New BusinessHour
                                    newBusinessHour.AgencyId = agencyId
                                    newBusinessHour.ClinicId = clinicId
                                    newBusinessHour.BusinessDate = processDate
                                    newBusinessHour.StartTime = startTime
                                    newBusinessHour.EndTime = endTime
                                    ' The hours are stored as the original strings, while the
                                    ' integer forms are used only for the conflict check.
                                    newBusinessHour = SaveBusinessHour(newBusinessHour)
                                End If
                            Else
                                ' No existing business hours, so save them
                                newBusinessHour = New BusinessHour
                                newBusinessHour.AgencyId = agencyId
                                newBusinessHour.ClinicId = clinicId
                                newBusinessHour.BusinessDate = processDate
                                newBusinessHour.StartTime = startTime
                                newBusinessHour.EndTime = endTime
                                newBusinessHour = SaveBusinessHour(newBusinessHour)
                            End If

                        Else

                            eventText = New Text.StringBuilder
                            eventText.Append(Format(processDate, "MM/dd/yyyy"))
                            eventText.Append(" - ")
                            ' Dates that are not business days get only a log line here; this
                            ' method never creates a BusinessDay.
                            eventText.Append(GetLog(0))
                            logItem = New LogItem
                            logItem.EventText = eventText.ToString
                            log.Add(logItem)

                        End If

                    End If

                Next

                ' check if the dates were processed
                If Not isProcessed Then
                    ' When no date qualified, every calendar date in the range is logged,
                    ' including those skipped by the week and day selection.
                    For i As Integer = 0 To DateDiff(DateInterval.Day, startDate, endDate)
                        eventText = New Text.StringBuilder
                        eventText.Append(Format(DateAdd(DateInterval.Day, CDbl(i), startDate), "MM/dd/yyyy"))
                        eventText.Append(" - ")
                        eventText.Append("The business day was not defined ")
                        logItem = New LogItem
                        logItem.EventText = eventText.ToString
                        log.Add(logItem)
                    Next

                End If

            End With

            ' Set end log message
            Dim log_msg As String = GetLog(2).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
            log_msg = log_msg.Replace("{End}", Format(endDate, "MM/dd/yyyy"))
            logItem = New LogItem
            logItem.EventText = log_msg
            log.Add(logItem)

            logItem = Nothing

            Return log

        Catch ex As Exception
            Throw ex

        Finally
            scheduleMasters = Nothing
            businessHour = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Saves a business hour; an hour that is not new is replaced by deleting the stored row and
    ''' inserting a fresh one inside a transaction, and the object actually saved is returned.
    ''' </summary>
    Public Function SaveBusinessHour(ByVal businessHour As BusinessHour, Optional ByVal originalStartTime As String = "") As BusinessHour
        Try
            ' New hours are saved directly with no transaction opened by this method.
            If businessHour.IsNew Then
                DBHelper.Save(businessHour)
            Else
                Dim bh As BusinessHour = New BusinessHour

                ' The delete and the insert share one transaction, so an update either fully
                ' replaces the row or leaves it as it was.
                DBHelper.BeginTrans()


                bh.AgencyId = businessHour.AgencyId
                bh.ClinicId = businessHour.ClinicId
                bh.BusinessDate = businessHour.BusinessDate
                ' The stored row is located by agency, clinic, date and originalStartTime, so
                ' callers updating an hour must pass the start time currently stored rather than
                ' the new one.
                bh.StartTime = originalStartTime
                DBHelper.Load(bh)
                ' The old row is removed instead of updated in place, so the start time can
                ' change; the new values are then saved as a separate object.
                DBHelper.Delete(bh)

                bh = New BusinessHour
                bh.AgencyId = businessHour.AgencyId
                bh.ClinicId = businessHour.ClinicId
                bh.BusinessDate = businessHour.BusinessDate
                bh.StartTime = businessHour.StartTime
                bh.EndTime = businessHour.EndTime

                DBHelper.Save(bh)
                DBHelper.CommitTrans()
                ' The caller gets the newly saved object, not the instance it passed in.
                businessHour = bh
            End If

            Return businessHour
        Catch ex As Exception
            ' Rollback is tried only when a transaction is open, so a failing save of a new hour
            ' rethrows without it.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "AppointmentResource"
    Public Function SaveAppointmentResource(ByVal appointmentResource As AppointmentResource) As AppointmentResource
        Try
            ' Only new resources get a sort order, one above the agency's current maximum: with a
            ' maximum of 4 the new resource gets 5. Existing resources keep their stored order.
            If Not appointmentResource Is Nothing AndAlso appointmentResource.IsNew Then
                Dim sortOrder As Integer = GetMaxAppointmentResourceSortOrder(appointmentResource.AgencyId)
                appointmentResource.SortOrder = sortOrder + 1
            End If

            ' The resource is saved even when the sort-order step was skipped, and the same
            ' instance is returned after the save.
            DBHelper.Save(appointmentResource)
            Return appointmentResource
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Sub DeleteAppointmentResource(ByVal appointmentResource As AppointmentResource)
        Try
            DBHelper.Delete(appointmentResource)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region
    Public Sub DeleteBusinessHour(ByVal businessHour As BusinessHour)
        Try
            ' Used by DefineBusinessHours for overwrites; inside a transaction the connection
            ' stays open for the next step.
            DBHelper.Delete(businessHour)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region "ClassSchedule"
    ''' <summary>
    ''' Returns the class schedules dated from startDate through endDate, both included, optionally
    ''' narrowed by agency, clinic and resource.
    ''' </summary>
    Public Function GetClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal resourceId As Integer, ByVal startDate As Date, ByVal endDate As Date) As ClassSchedules
        Dim filters As New Filters
        Dim classSchedules As New ClassSchedules


        Try
            ' An empty agencyId or clinicId adds no filter for that column, widening the search
            ' instead of matching empty values.
            If agencyId <> String.Empty Then filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.Equals)
            If clinicId <> String.Empty Then filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.Equals)
            ' A resourceId of zero or less adds no resource filter, so classes of every resource
            ' are returned.
            If resourceId > 0 Then filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, resourceId), ComparerType.Equals)
            ' Two conditions on ClassDate make the date range inclusive at both ends.
            filters.Add(New Filter("ClassDate", OperatorType.Greater_Or_Equal, startDate), ComparerType.Equals)
            filters.Add(New Filter("ClassDate", OperatorType.Less_Or_Equal, endDate), ComparerType.Equals)
            DBHelper.Search(ClassScheduleMapping.GetMappings, classSchedules, filters)
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return classSchedules
    End Function
#End Region

#Region "Holiday"
    ''' <summary>
    '''     This is to Insert and Update HOLIDAY entity.
    ''' </summary>
    Public Sub SaveHoliday(ByVal holiday As Holiday)
        Try
            ' Insert versus update is left to DBHelper.Save, as for the other entities in this
            ' class.
            DBHelper.Save(holiday)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    '''     This is to delete the HOLIDAY entity.
    ''' </summary>
    Public Sub DeleteHoliday(ByVal holiday As Holiday)
        Try
            ' A deleted holiday stops blocking its date only in range operations that load their
            ' ScheduleMasters after this call.
            DBHelper.Delete(holiday)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region

#Region "BusinessDay"
    ''' <summary>
    '''     This is to Insert and Update BusinessDay entity.
    ''' </summary>
    Public Function SaveBusinessDay(ByVal businessDay As BusinessDay) As BusinessDay
        Try

            ' ReplicateBusinessDay calls this inside its transaction, where the check in Finally
            ' keeps the connection open for the hours saved next.
            DBHelper.Save(businessDay)
            Return businessDay
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

End Class
End Namespace
