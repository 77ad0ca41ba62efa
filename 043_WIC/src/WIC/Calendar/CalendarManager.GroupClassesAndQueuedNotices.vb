' Part of CalendarManager that clears group class schedules over a date range, lists group classes
' and appointments, updates follow-up fields, moves a block of appointments to another clinic and
' date, and sets or clears the queued and missed notice flags on appointments and class
' enrollments. Every method works through the shared DBHelper, and each Finally block closes
' DBHelper.DatabaseConnection only when DBHelper.inTransaction is False, so these calls can run
' inside a caller's transaction without losing its connection. RescheduleBlockOfAppointments reads
' through GetAppointments and can set IsNoticeQueued, the flag that MarkQueuedAppointmentsPrinted
' later clears.
Imports DRALENIA.BPDS
#Region " Imports "
Imports System.Data.SqlClient
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.DataCommon
Imports WIC.Participant
Imports WIC.Calendar.Mapping
#End Region

Namespace WIC.Calendar

    Partial Public Class CalendarManager
        Inherits BusinessManagerBase

        ''' <summary>
        ''' Deletes the stored class schedules of one class type and resource on each qualifying day
        ''' between startDate and endDate, and returns a log of what happened. Holidays and business
        ''' days come from the schedule masters. The schedules are loaded once for the whole range
        ''' and filtered in memory for each day. Days that are holidays or not business days are
        ''' logged and skipped.
        ''' </summary>
        Public Function ClearGroupClassSchedules(ByVal agencyId As String, _
                                               ByVal clinicId As String, _
                                               ByVal startDate As Date, _
                                               ByVal endDate As Date, _
                                               ByVal selectedWeeks As String, _
                                               ByVal selectedDays As String, _
                                               ByVal selectedResourceId As Integer, _
                                               ByVal topicCd As Integer) As Log

            Dim log As New Log
            Dim logItem As LogItem

            Dim enrollments As ClassEnrollments
            Dim schedules As ClassSchedules
            Dim masters As ScheduleMasters

            Dim currentDate As Date
            Dim filters As Filters
            Dim v_IsProcessDate As Boolean

            Try

                logItem = New LogItem
                ' The masters and schedules are read once, before the day loop, so the loop needs
                ' no further database reads; only DeleteClassSchedule touches the database inside
                ' it.
                masters = GetScheduleMasters(agencyId, clinicId, startDate, endDate)
                schedules = GetClassSchedules(agencyId, clinicId, selectedResourceId, startDate, endDate)
                ' This flag becomes True on the first qualifying day and decides whether the
                ' closing summary line is written.
                v_IsProcessDate = False

                '----- Initialize log
                logItem.EventText = GetLog(84) 'Begin schedule removal process
                log.Add(logItem)

                logItem = New LogItem
                logItem.EventText = "--------------------------------------------------------------"
                log.Add(logItem)

                With masters

                    ' DateDiff counts whole days, so offsets run from 0 through that count and
                    ' both endpoints are included. An endDate two days after startDate gives
                    ' offsets 0, 1 and 2, which is three days. If endDate is before startDate, the
                    ' count is negative and the loop body never runs.
                    For offset As Integer = 0 To DateDiff(Microsoft.VisualBasic.DateInterval.Day, startDate, endDate)

                        currentDate = DateAdd(DateInterval.Day, offset, startDate)

                        ' CalendarUtils.IsQualifyingDay decides from the selectedWeeks and
                        ' selectedDays strings whether this date is processed. Dates that fail it
                        ' are neither logged nor cleared.
                        If (CalendarUtils.IsQualifyingDay(currentDate, selectedWeeks, selectedDays)) Then

                            If v_IsProcessDate = False Then
                                v_IsProcessDate = True
                            End If

                            '----- Checks clinic holiday
                            filters = New Filters
                            ' The holiday check comes before the business-day check. A date that
                            ' is a holiday is logged as one even if it is also a business day.
                            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                            filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId))
                            filters.Add(New Filter("HolidayDate", OperatorType.Equal, currentDate))

                            If .Holidays.Contains(filters) = False Then

                                '----- Checks clinic business day
                                filters = New Filters
                                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                                filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId))
                                filters.Add(New Filter("BusinessDate", OperatorType.Equal, currentDate))

                                ' Schedules are deleted only on dates listed in the masters'
                                ' BusinessDays for this agency and clinic.
                                If .BusinessDays.Contains(filters) = True Then

                                    ' A schedule is removed only when all five values match: class
                                    ' type (topicCd), agency, clinic, exact ClassDate and
                                    ' resource. Schedules of other topics or resources on the same
                                    ' day are kept.
                                    filters = New Filters
                                    filters.Add(New Filter("ClassTypeId", OperatorType.Equal, topicCd))
                                    filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                                    filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId))
                                    filters.Add(New Filter("ClassDate", OperatorType.Equal, currentDate))
                                    filters.Add(New Filter("AppointmentResourceID", OperatorType.Equal, selectedResourceId))

                                    ' Each DeleteClassSchedule call runs on its own and closes the
                                    ' connection when no transaction is open. A failure partway
                                    ' through leaves the earlier deletions in place unless the
                                    ' caller wraps this in a transaction.
                                    For Each schedlue As ClassSchedule In schedules.Search(filters)
                                        'Loop schedlue in datetime and removing 
                                        'these records from database
                                        DeleteClassSchedule(schedlue)
                                    Next

                                Else

                                    ' Log line for a qualifying date that is not a business day,
                                    ' formatted as the short date, " - ", then log text 0.
                                    logItem = New LogItem

                                    Dim _sb As New Text.StringBuilder
                                    _sb.Append(currentDate.ToShortDateString())
                                    _sb.Append(" - ")
                                    _sb.Append(GetLog(0))
                                    logItem.EventText = _sb.ToString
                                    log.Add(logItem)
                                End If

                            Else

                                '----- Process clinic holiday management
                                Dim _sb As New Text.StringBuilder
                                ' Log line for a holiday, using the same short date and " - "
                                ' layout with log text 3.
                                logItem = New LogItem
                                _sb.Append(currentDate.ToShortDateString())
                                _sb.Append(" - ")
                                _sb.Append(GetLog(3))
                                logItem.EventText = _sb.ToString
                                log.Add(logItem)
                            End If

                        End If

                    Next
                End With

                logItem = New LogItem


                ' The summary is added only when at least one date qualified. A range with no
                ' qualifying days returns just the two opening log entries.
                If v_IsProcessDate = True Then

                    ' Log text 57 is a template. Its {Begin} and {End} placeholders are filled
                    ' with the range endpoints in MM/dd/yyyy form.
                    Dim value As String = GetLog(57).Replace("{Begin}", Format(startDate, "MM/dd/yyyy"))
                    value = value.Replace("{End}", Format(endDate, "MM/dd/yyyy"))


                    logItem.EventText = value
                    log.Add(logItem)

                End If

                logItem = Nothing
                enrollments = Nothing
                schedules = Nothing
                masters = Nothing

                Return log

            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' Gets the Group Class Calendar List 
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <param name="startDate"></param>
        ''' <param name="endDate"></param>
        ''' <param name="selectedClinicIds"></param>
        ''' <returns>A collection of GroupClassCalendarListItem objects</returns>
        ''' <remarks></remarks>
        Public Function GetGroupClassCalendarList(ByVal agencyId As String, ByVal startDate As DateTime, ByVal endDate As Date, ByVal selectedClinicIds As ArrayList) As GroupClassCalendarListItems

            Dim participants As New GroupClassCalendarListItems
            Dim filters As New Filters
            Dim intClinicCount As Integer

            Try

                '----- Prepares filters and adds to the filters collection
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                ' Both ClassDate bounds are inclusive, matching the range used by the other
                ' queries here.
                filters.Add(New Filter("ClassDate", OperatorType.GreaterThanOrEqualTo, startDate))
                filters.Add(New Filter("ClassDate", OperatorType.LessThanOrEqualTo, endDate))

                Dim clinicFilters As New Filters
                ' Each selected clinic adds a ClinicId equality joined with Or_, and the group is
                ' then nested as one filter in the And-ed outer set. For clinics "A" and "B" this
                ' gives: agency match, ClassDate in range, and ClinicId = A or ClinicId = B.
                ' selectedClinicIds must not be Nothing, because its Count is read.
                For intClinicCount = 0 To selectedClinicIds.Count - 1
                    clinicFilters.Add(New Filter("ClinicId", OperatorType.Equal, selectedClinicIds.Item(intClinicCount)), ComparerType.Or_)
                Next

                filters.Add(clinicFilters)
                clinicFilters = Nothing

                '----- Searches the data store based on the filters and load data into the collections
                DBHelper.Search(GroupClassCalendarListItemMapping.GetMappings(), participants, filters)
                Return participants

            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                ' The connection is closed here only outside a transaction. Inside one, it stays
                ' open for the caller's next steps.
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try

        End Function
        ''' <summary>
        ''' Gets a single Appointment Object based on an Id
        ''' </summary>
        ''' <param name="appointmentId">The Appointment Id to search for</param>
        ''' <returns>An Appointment object</returns>
        ''' <remarks></remarks>
        Public Function GetAppointment(ByVal appointmentId As Integer) As Appointment

            ' Only the key is set before DBHelper.Load, which fills the remaining properties from
            ' the stored row with that AppointmentId.
            Dim appointment As New Appointment

            Try

                appointment.AppointmentId = appointmentId
                DBHelper.Load(appointment)
                Return appointment

            Catch ex As Exception
                Throw ex
            Finally
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try

        End Function


        ''' <summary>
        ''' Writes follow-up and missed-notice values to every APPOINTMENT row of one household on
        ''' one appointment date, through a hand-built UPDATE statement, and returns True once it
        ''' has run.
        ''' </summary>
        Function UpdateAppointments(ByVal appointmentDate As Date, _
                                    ByVal householdID As String, _
                                    ByVal IsFollowUpComplete As Boolean, _
                                    ByVal FollowUpDate As Date, _
                                    ByVal FollowUpComments As String, _
                                    ByVal WasMissedNoticeProduced As Boolean
                                    ) As Boolean

            Try
                Dim UpdQuery As String
                Dim DateAsString As String

                ' A Date parameter passed as Nothing holds Date.MinValue. That value is treated as
                ' "no follow-up date" and written as SQL NULL rather than a quoted date.
                If FollowUpDate = Nothing Then
                    DateAsString = "Null"
                Else
                    DateAsString = "'" & FollowUpDate & "'"
                End If

                ' Boolean values are stored as 'Y' or 'N'. Text values pass through If(x, "") so
                ' Nothing becomes an empty string, and single quotes are doubled so the value
                ' stays inside its SQL literal. Dates are written using VB's default
                ' Date-to-string conversion.
                UpdQuery = "UPDATE APPOINTMENT SET " & _
                            "FOLLOWUPCOMPLETED='" & IIf(IsFollowUpComplete, "Y", "N") & "'," & _
                            "FOLLOWUPCOMMENT='" & If(FollowUpComments, "").Replace("'", "''") & "'," & _
                            "FOLLOWUPDATE=" & DateAsString & "," & _
                            "MISSEDNOTICEPRODUCED='" & IIf(WasMissedNoticeProduced, "Y", "N") & "'" & _
                        " where " & _
                                "HOUSEHOLDID='" & If(householdID, "").Replace("'", "''") & "'" & _
                                " and APPOINTMENTDATE='" & CDate(appointmentDate) & "'"

                ' ExecuteNonQuery updates however many rows match, which can be zero or several.
                ' The method returns True either way, so a True result does not mean a row was
                ' found.
                DBHelper.ExecuteNonQuery(UpdQuery)
                Return True
            Catch ex As System.Exception
                Throw ex
            Finally
                'For performance reasons , only open or close db connection if it is not in transaction
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function
        ''' <summary>
        ''' Saves a class enrollment. When the caller passes an object that holds only an
        ''' EnrollmentId and the kept flag, with an empty StateWicId and a ClassScheduleId of 0, the
        ''' full record is loaded first so that Save does not write those empty fields.
        ''' </summary>
        Public Function SaveClassEnrollment(ByVal classEnrollment As ClassEnrollment) As ClassEnrollment
            Try
                ' The conditions use And rather than AndAlso, so StateWicId.Length is always read
                ' and StateWicId must not be Nothing. The two branches differ only in the flag
                ' value, and each one assigns the caller's flag again after Load, so the value
                ' saved is the caller's and not the one the load brought back.
                If classEnrollment.EnrollmentId <> 0 And classEnrollment.StateWicId.Length = 0 And classEnrollment.ClassScheduleId = 0 And classEnrollment.IsEnrollmentKept Then
                    DBHelper.Load(classEnrollment)
                    classEnrollment.IsEnrollmentKept = True
                ElseIf classEnrollment.EnrollmentId <> 0 And classEnrollment.StateWicId.Length = 0 And classEnrollment.ClassScheduleId = 0 And classEnrollment.IsEnrollmentKept = False Then
                    DBHelper.Load(classEnrollment)
                    classEnrollment.IsEnrollmentKept = False
                End If

                ' Any other enrollment, whether new or fully populated, is saved as passed.
                DBHelper.Save(classEnrollment)
                Return classEnrollment
            Catch ex As System.Exception
                Throw ex
            Finally
                'For performance reasons , only open or close db connection if it is not in transaction
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Re-schedules a block of appointments from a clinic to another clinic on the same date
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <param name="fromClinicId"></param>
        ''' <param name="toClinicId"></param>
        ''' <param name="fromDate"></param>
        ''' <param name="startTimeRange"></param>
        ''' <param name="endTimeRange"></param>
        ''' <param name="toDate"></param>
        ''' <param name="printAppointmentnoticesNow"></param>
        ''' <returns>An AppointmentListItems collection</returns>
        ''' <remarks></remarks>
        Public Function RescheduleBlockOfAppointments(ByVal agencyId As String, ByVal fromClinicId As String, ByVal toClinicId As String, ByVal fromDate As Date, ByVal startTimeRange As String, ByVal endTimeRange As String, ByVal toDate As Date, ByVal printAppointmentnoticesNow As Boolean) As AppointmentListItems

            Dim oNewResultSet As Appointments
            Dim fromAppointments As New Appointments
            Dim appointmentsToRescheduled As New ArrayList
            Dim businesHours As BusinessHours
            Dim toClinicSchedules As ResourceSchedules
            Dim calendarUtility As CalendarUtils

            Try

                '----- Retrieves business hours and resource schedules
                businesHours = GetBusinessHours(agencyId, toClinicId, fromDate, toDate)
                toClinicSchedules = GetResourceSchedules(agencyId, toClinicId, fromDate, toDate)

                '----- Retrieves the appointments from the schedule source
                oNewResultSet = GetAppointments(agencyId, fromClinicId, fromDate, fromDate)

                '----- Checks time limits and business hours before the rescheduling process
                For Each v_Appointment As Appointment In oNewResultSet

                    ' For each appointment at the source clinic on fromDate, the appointment's
                    ' span runs from its start to start plus Duration minutes. Only spans that
                    ' IsHourInRange accepts against startTimeRange and endTimeRange go on; all
                    ' times are converted to the string form Utilities uses.
                    With Me

                        If (.IsHourInRange(v_Appointment.AppointmentTime, _
                                            Utilities.ConvertTimeToString(CDate(Utilities.ConvertStringToTime(v_Appointment.AppointmentTime)).AddMinutes(v_Appointment.Duration).ToShortTimeString), _
                                            Utilities.ConvertTimeToString(CDate(startTimeRange)), _
                                            Utilities.ConvertTimeToString(CDate(endTimeRange)))) Then

                            fromAppointments.Add(v_Appointment)
                            ' End time is the start time plus Duration minutes. A 09:30
                            ' appointment with a Duration of 20 gives 09:50.
                            Dim endTime As String = Utilities.ConvertTimeToString(CDate(Utilities.ConvertStringToTime(v_Appointment.AppointmentTime)).AddMinutes(v_Appointment.Duration).ToShortTimeString)

                            ' The appointment moves only if its whole span fits the target
                            ' clinic's business hours. If not, it keeps its date and clinic, and
                            ' normally nothing changes, so nothing is saved.
                            If (CalendarUtils.IsValidBusinessHourRange(businesHours, v_Appointment.AppointmentTime, endTime)) Then

                                v_Appointment.ApptDate = toDate
                                v_Appointment.ClinicId = toClinicId

                            End If


                            ' Only appointments whose values actually changed are saved or
                            ' reported. An appointment that already has the target date and clinic
                            ' is skipped.
                            If (v_Appointment.PropertyValuesHaveChanged() = True) Then

                                ' With immediate printing, the id is collected for the returned
                                ' list. Otherwise the notice is queued on the appointment itself,
                                ' before Save, so the flag is stored in the same write.
                                If (printAppointmentnoticesNow = True) Then

                                    appointmentsToRescheduled.Add(v_Appointment.AppointmentId)

                                Else

                                    v_Appointment.IsNoticeQueued = True

                                End If

                                ' Each appointment is saved on its own. Outside a transaction,
                                ' earlier moves stay saved if a later one fails.
                                DBHelper.Save(v_Appointment)
                            End If

                        End If

                    End With

                Next


                If (printAppointmentnoticesNow = True) Then

                    ' The returned list holds the target clinic and date items filtered to the
                    ' moved ids. Without immediate printing, an empty collection is returned
                    ' rather than Nothing.
                    Return GetAppointmentListItems(agencyId, toClinicId, toDate, appointmentsToRescheduled)

                Else

                    Return New AppointmentListItems

                End If

            Catch ex As Exception
                Throw ex
            Finally
                businesHours = Nothing
                toClinicSchedules = Nothing
                oNewResultSet = Nothing
                fromAppointments = Nothing
                calendarUtility = Nothing
                ' Nothing is closed while a transaction is open, so the caller can commit or roll
                ' back all the saves together.
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try

        End Function
        ''' <summary>
        ''' Gets a collection of Appointment Objects for a given 
        ''' Agency and range of dates
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <returns>A collection of Appointment Objects</returns>
        ''' <remarks></remarks>
        Public Function GetAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As Appointments

            ' Returns the appointments for any mix of agency, clinic and inclusive ApptDate
            ' bounds. An empty string or Nothing for agency or clinic, or a Nothing date, leaves
            ' that criterion out. With all four empty, no filters are applied.
            Dim resultSet As New Appointments
            Dim filters As New Filters

            Try

                ' In VB, comparing Nothing with String.Empty gives equality, so a Nothing agency
                ' or clinic also skips the filter.
                If (agencyId <> String.Empty) Then
                    filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                End If

                If (clinicId <> String.Empty) Then
                    filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId))
                End If

                ' A Date passed as Nothing is Date.MinValue, so this test drops only that unset
                ' value and keeps any real start or end bound.
                If (startDate.Date <> Nothing) Then

                    filters.Add(New Filter("ApptDate", OperatorType.GreaterThanOrEqualTo, startDate))

                End If

                If (endDate.Date <> Nothing) Then

                    filters.Add(New Filter("ApptDate", OperatorType.LessThanOrEqualTo, endDate))

                End If

                DBHelper.Search(AppointmentMapping.GetMappings(), resultSet, filters)
                Return resultSet

            Catch ex As Exception
                Throw ex
            Finally
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Saves a class type through DBHelper.Save and returns the same object after the call.
        ''' </summary>
        Function SaveClassType(ByVal classType As WIC.Common.ClassType) As WIC.Common.ClassType
            Try
                DBHelper.Save(classType)
                Return classType
            Catch ex As System.Exception
                Throw ex
            Finally
                'For performance reasons , only open or close db connection if it is not in transaction
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function
        ''' <summary>
        ''' Deletes a class type through DBHelper.Delete. The connection is handled the same way as
        ''' in the save methods.
        ''' </summary>
        Sub DeleteClassType(ByVal classType As WIC.Common.ClassType)
            Try
                DBHelper.Delete(classType)
            Catch ex As System.Exception
                Throw ex
            Finally
                'For performance reasons , only open or close db connection if it is not in transaction
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Sub

#Region "Queued and missed notices"
        ''' <summary>
        ''' Gets the queued appointments for a given Agency on a given date range
        ''' </summary>
        ''' <param name="AgencyID"></param>
        ''' <param name="ClinicID"></param>
        ''' <param name="FromDate"></param>
        ''' <param name="ToDate"></param>
        ''' <returns>List of AppointmentListItems, or empty list if no results</returns>
        ''' <remarks></remarks>
        Public Function GetQueuedAppointments(ByVal AgencyID As String, ByVal ClinicID As String, ByVal FromDate As Date, ByVal ToDate As Date) As AppointmentListItems

            ' Lists queued notices from two sources in one UNION query: appointments flagged
            ' QUEUEDNOTICE and class enrollments flagged QueuedNotice. The rows are loaded as
            ' AppointmentListItem objects through PopulateAppointmentListItemBOC.
            Dim resultSet As New AppointmentListItems
            Dim SQL As New Text.StringBuilder
            Dim ApptSQL As New Text.StringBuilder
            Dim EnrollmentSQL As New Text.StringBuilder


            Try

                ApptSQL.Append(BuildApptQueryPart1())
                ApptSQL.Append(" WHERE A.QUEUEDNOTICE='Y' ")
                ApptSQL.Append(vbCrLf)

                EnrollmentSQL.Append(BuildApptQueryPart2(False))
                EnrollmentSQL.Append(" WHERE CE.QueuedNotice='Y' ")

                ' AgencyID and ClinicID must not be Nothing, because Trim is called on them. A
                ' blank value drops that filter from both halves of the query.
                If AgencyID.Trim.Length > 0 Then
                    ApptSQL.Append(" AND A.AGENCYID='" & AgencyID.Replace("'", "''") & "'")
                    EnrollmentSQL.Append(" AND CS.AGENCYID='" & AgencyID.Replace("'", "''") & "'")
                End If

                If ClinicID.Trim.Length > 0 Then
                    ApptSQL.Append(" AND A.SERVICESITEID='" & ClinicID.Replace("'", "''") & "'")
                    EnrollmentSQL.Append(" AND CS.SERVICESITEID='" & ClinicID.Replace("'", "''") & "'")
                End If

                ApptSQL.Append(vbCrLf)
                ' The appointment half is bounded on both ends by FromDate and ToDate. Dates are
                ' written with ToShortDateString inside quotes.
                ApptSQL.Append(" AND (A.APPOINTMENTDATE>='" & FromDate.ToShortDateString & "' AND A.APPOINTMENTDATE<='" & ToDate.ToShortDateString & "')")
                ApptSQL.Append(vbCrLf)
                ' UNION is appended at the end of the appointment half, so the enrollment text
                ' that follows becomes the second SELECT. UNION also drops rows that are exact
                ' duplicates across the two halves.
                ApptSQL.Append(" UNION        ")
                ApptSQL.Append(vbCrLf)
                ' The enrollment half has only an upper bound, so queued enrollments on any class
                ' date up to ToDate are returned regardless of FromDate.
                EnrollmentSQL.Append(" AND CS.Classdate <='" & ToDate.ToShortDateString & "'")

                SQL.Append(ApptSQL.ToString)
                SQL.Append(EnrollmentSQL.ToString)
                ' The SQL runs and its rows fill resultSet. If nothing matches, the empty
                ' collection created above is returned.
                PopulateAppointmentListItemBOC(SQL.ToString, resultSet)

                Return resultSet

            Catch ex As Exception
                Throw ex
            Finally

                SQL = Nothing
                ApptSQL = Nothing
                EnrollmentSQL = Nothing

                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try

        End Function


        ''' <summary>
        ''' Clears the queued-notice flag on each listed appointment and class enrollment. Each
        ''' record is loaded by id, changed and saved one at a time. Either array may be Nothing, in
        ''' which case that group is skipped.
        ''' </summary>
        Public Sub MarkQueuedAppointmentsPrinted(ByVal appointmentIds As String(), ByVal ClassEnrollmentIds As String())
            Try

                Dim idx As Integer
                Dim appointment As Appointment
                Dim ClassEnrollment As ClassEnrollment

                If (appointmentIds IsNot Nothing) Then

                    For idx = 0 To appointmentIds.Length - 1

                        appointment = New Appointment
                        ' Ids are trimmed before conversion. A non-numeric entry makes CType
                        ' throw, which stops the loop and leaves the ids after it unchanged.
                        appointment.AppointmentId = CType(appointmentIds(idx).Trim, Integer)
                        DBHelper.Load(appointment)
                        appointment.IsNoticeQueued = False
                        DBHelper.Save(appointment)
                        appointment = Nothing

                    Next
                End If

                If (ClassEnrollmentIds IsNot Nothing) Then

                    For idx = 0 To ClassEnrollmentIds.Length - 1

                        ClassEnrollment = New ClassEnrollment
                        ClassEnrollment.EnrollmentId = CType(ClassEnrollmentIds(idx).Trim, Integer)
                        DBHelper.Load(ClassEnrollment)
                        ClassEnrollment.IsQueuedNotice = False
                        DBHelper.Save(ClassEnrollment)
                        ClassEnrollment = Nothing

                    Next
                End If


            Catch ex As System.Exception
                Throw ex
            Finally
                'For performance reasons , only open or close db connection if it is not in transaction
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Sub


        ''' <summary>
        ''' Marks the missed notice as produced on each listed appointment and class enrollment, by
        ''' loading, setting the flag and saving each record. Unlike MarkQueuedAppointmentsPrinted,
        ''' both arrays are required here, since their Length is read without a Nothing check.
        ''' </summary>
        Public Sub MarkMissedAppointmentsPrinted(ByVal appointmentIds As String(), ByVal classEnrollmentIds As String())
            Try

                Dim idx As Integer

                Dim appointment As Appointment
                Dim ClassEnrollment As ClassEnrollment

                For idx = 0 To appointmentIds.Length - 1

                    appointment = New Appointment
                    ' Entries that are not numeric are skipped instead of raising an error, so a
                    ' blank or invalid id leaves the rest of the batch to be processed.
                    If IsNumeric(appointmentIds(idx).ToString) = True Then

                        appointment.AppointmentId = CType(appointmentIds(idx).Trim, Integer)
                        DBHelper.Load(appointment)
                        appointment.WasMissedNoticeProduced = True
                        DBHelper.Save(appointment)

                    End If

                    appointment = Nothing

                Next

                ' Enrollments are handled after all appointments, with the same skip rule for
                ' non-numeric ids.
                For idx = 0 To classEnrollmentIds.Length - 1

                    ClassEnrollment = New ClassEnrollment
                    If IsNumeric(classEnrollmentIds(idx).ToString) = True Then
                        ClassEnrollment.EnrollmentId = CType(classEnrollmentIds(idx).Trim, Integer)
                        DBHelper.Load(ClassEnrollment)
                        ClassEnrollment.IsMissedNoticeProduced = True
                        DBHelper.Save(ClassEnrollment)
                    End If
                    ClassEnrollment = Nothing

                Next

            Catch ex As System.Exception
                Throw ex
            Finally
                'For performance reasons , only open or close db connection if it is not in transaction
                If DBHelper.inTransaction = False Then
                    If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Sub

#End Region

    End Class


End Namespace
