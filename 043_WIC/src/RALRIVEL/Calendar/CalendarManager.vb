' Reads and writes class enrollments, group class schedules and appointments through the shared
' DBHelper, using either entity Load/Save/Delete calls or SQL text built from the caller's
' filters. The schedule lookups combine two query halves: an appointment query from
' BuildApptQueryPart1, whose table is aliased A, and a class-enrollment query from
' BuildApptQueryPart2, which uses the CS, H and CE aliases. The finished SQL goes to
' PopulateScheduleListItemBOC or PopulateAppointmentListItemBOC. Writes that touch several records
' run inside one DBHelper transaction, and SaveAppointment joins a transaction the caller already
' opened. Every method ends in a Finally that closes the shared connection only when no
' transaction is open, so calls made inside a caller's transaction leave it open.
Imports DRALENIA.BPDS.DataAccess
Imports RALRIVEL.Calendar.Mapping
Imports System.Text
Imports RALRIVEL.LocalCache

Namespace WIC.Calendar
Partial Public Class CalendarManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Class Enrollment"

    ''' <summary>
    ''' Returns Nothing rather than an empty list when the schedule has no enrollments, so callers
    ''' must test for Nothing before they iterate.
    ''' </summary>
    Public Function GetClassEnrollments(ByVal classScheduleId As Integer) As ClassEnrollmentListItems
        Dim enrollments As New ClassEnrollmentListItems
        Dim searchFilters As New Filters

        Try
            ' The single filter is an equality match on ClassScheduleId, so only enrollments in
            ' exactly this schedule are returned.
            searchFilters.Add(New Filter("ClassScheduleId", OperatorType.Equal, classScheduleId), ComparerType.And)

            DBHelper.Search(ClassEnrollmentListItemMapping.GetMappings, enrollments, searchFilters)
            If enrollments.Count = 0 Then
                Return Nothing
            Else
                Return enrollments
            End If

        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            ' The connection is closed only outside a transaction, because closing it would break
            ' a caller's open transaction that is still using it.
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' EnrollmentId is set before Load so that DBHelper can use it as the key, and Load fills the
    ''' rest of this same instance from ClassEnrollmentMapping.
    ''' </summary>
    Public Function GetClassEnrollment(ByVal ClassEnrollmentID As Int32) As ClassEnrollment
        Dim enrollmentRecord As New ClassEnrollment
        Try
            enrollmentRecord.EnrollmentId = ClassEnrollmentID
            DBHelper.Load(enrollmentRecord, ClassEnrollmentMapping.GetMappings)
            Return enrollmentRecord
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
    ''' <summary>
    ''' Updates every enrollment row that matches both the household and the class schedule, and
    ''' returns True when the statement runs. A failure is rethrown instead of returning False.
    ''' </summary>
    Public Function UpdateClassEnrollment(ByVal ClassScheduleID As Integer, ByVal Householdid As String, ByVal FollowupCompleted As Boolean, ByVal FollowupDate As DateTime, ByVal FollowupComments As String, ByVal IsMissedNoticeProduced As Boolean) As Boolean
        Dim sql As String
        Try
            ' Booleans are stored as 'Y'/'N', so FollowupCompleted=True with
            ' IsMissedNoticeProduced=False writes FOLLOWUPCOMPLETED='Y' and
            ' MISSEDNOTICEPRODUCED='N'. Quotes in text are doubled, so O'Neil becomes O''Neil.
            ' FollowupDate is turned into text by implicit conversion in the current culture's
            ' format.
            sql = "UPDATE CLASSENROLLMENT SET FOLLOWUPCOMPLETED='" & IIf(FollowupCompleted, "Y", "N") & "'," & "FOLLOWUPCOMMENTS='" & Replace(FollowupComments, "'", "''") & "',FOLLOWUPDATE='" & FollowupDate & "',MISSEDNOTICEPRODUCED='" & IIf(IsMissedNoticeProduced, "Y", "N") & "' where " & "HOUSEHOLDID='" & Replace(Householdid, "'", "''") & "' and CLASSSCHEDULEID=" & ClassScheduleID
            DBHelper.ExecuteNonQuery(sql)
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

    ''' <summary>
    ''' agencyId, clinicId and householdId must not be Nothing, because Equals is called on them;
    ''' pass String.Empty to skip a filter. A resourceId of zero or less also skips its filter. Each
    ''' filter is applied to both the appointment half and the class half of the UNION.
    ''' </summary>
    Public Function GetSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal scheduleDate As System.DateTime, ByVal householdId As String, ByVal resourceId As Integer) As ScheduleListItems
        Dim sqlText As StringBuilder = New StringBuilder
        Dim sqlSubText1 As StringBuilder = New StringBuilder
        Dim sqlSubText2 As StringBuilder = New StringBuilder

        Dim searchFilters As Filters
        ' whereAdded matters only for the class half, which has no WHERE of its own, so the first
        ' condition added there must begin with WHERE and every later one with AND.
        Dim whereAdded As Boolean = False
        Dim booker As FieldMappings
        Dim scheduleList As New ScheduleListItems
        searchFilters = New Filters

        Try

            sqlSubText1.Append(BuildApptQueryPart1())
            ' WHERE 1=1 lets every later appointment filter start with AND, whichever filters are
            ' present.
            sqlSubText1.Append(" WHERE 1=1 ")
            sqlSubText2.Append(BuildApptQueryPart2(False))

            ' Agency is the first possible condition, so when it is given it always opens the
            ' class half with WHERE.
            If (Not agencyId.Equals(String.Empty)) Then
                sqlSubText1.Append(" AND A.AGENCYID='" & Replace(agencyId, "'", "''") & "' ")
                sqlSubText2.Append(" WHERE CS.AGENCYID='" & Replace(agencyId, "'", "''") & "' ")
                whereAdded = True
            End If
            If (Not clinicId.Equals(String.Empty)) Then
                sqlSubText1.Append(" AND A.ServiceSiteId= '" & Replace(clinicId, "'", "''") & "' ")
                If (Not whereAdded) Then
                    sqlSubText2.Append(" WHERE CS.ServiceSiteId='" & Replace(clinicId, "'", "''") & "' ")
                    whereAdded = True
                Else
                    sqlSubText2.Append(" AND CS.ServiceSiteId='" & Replace(clinicId, "'", "''") & "' ")
                End If
            End If
            ' A scheduleDate equal to Nothing (the DateTime default) means no date was chosen.
            ' Both halves then fall back to a lower bound 365 days before today, with no upper
            ' bound, instead of matching a single day.
            If (scheduleDate = Nothing) Then
                sqlSubText1.Append(" AND A.AppointmentDate>= '" & Today.Subtract(New TimeSpan(365, 0, 0, 0)) & "' ")
                If (Not whereAdded) Then
                    sqlSubText2.Append(" WHERE CS.Classdate>='" & Today.Subtract(New TimeSpan(365, 0, 0, 0)) & "' ")
                    whereAdded = True
                Else
                    sqlSubText2.Append(" AND CS.Classdate>='" & Today.Subtract(New TimeSpan(365, 0, 0, 0)) & "' ")
                End If
            Else
                ' The date is formatted with the current culture's short date pattern, and the
                ' database must parse that text. The appointment side matches AppointmentDate and
                ' the class side matches Classdate.
                sqlSubText1.Append(" AND A.AppointmentDate= '" & scheduleDate.ToShortDateString & "' ")
                If (Not whereAdded) Then
                    sqlSubText2.Append(" WHERE CS.Classdate='" & scheduleDate.ToShortDateString & "' ")
                    whereAdded = True
                Else
                    sqlSubText2.Append(" AND CS.Classdate='" & scheduleDate.ToShortDateString & "' ")
                End If
            End If
            If (Not householdId.Equals(String.Empty)) Then
                sqlSubText1.Append(" AND A.HouseholdId= '" & Replace(householdId, "'", "''") & "' ")
                If (Not whereAdded) Then
                    sqlSubText2.Append(" WHERE H.HouseholdId='" & Replace(householdId, "'", "''") & "' ")
                    whereAdded = True
                Else
                    sqlSubText2.Append(" AND H.HouseholdId='" & Replace(householdId, "'", "''") & "' ")
                End If
            End If

            ' resourceId is appended unquoted as a number, and on the class side it is matched
            ' against CS.AppointmentResourceId.
            If (resourceId > 0) Then
                sqlSubText1.Append(" AND A.AppointmentResourceId= " & resourceId)
                If (Not whereAdded) Then
                    sqlSubText2.Append(" WHERE CS.AppointmentResourceId=" & resourceId)
                    whereAdded = True
                Else
                    sqlSubText2.Append(" AND CS.AppointmentResourceId=" & resourceId)
                End If
            End If

            ' The two halves are joined with UNION, so both must return the same column list.
            ' UNION also drops rows that are identical in both halves.
            sqlText.Append(sqlSubText1.ToString)
            sqlText.Append(" UNION        ")
            sqlText.Append(ControlChars.NewLine)
            sqlText.Append(sqlSubText2.ToString)

            ' PopulateScheduleListItemBOC fills scheduleList from the finished SQL, and the list
            ' is returned even when it is empty.
            PopulateScheduleListItemBOC(sqlText.ToString, scheduleList)
            Return scheduleList
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            sqlText = Nothing
            sqlSubText1 = Nothing
            sqlSubText2 = Nothing
            booker = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every appointment and class enrollment for one household, with no date window. An
    ''' empty householdId throws "householdId required.", and a Nothing householdId fails at the
    ''' Length check.
    ''' </summary>
    Public Function GetSchedulesAll(ByVal householdId As String) As ScheduleListItems
        Dim scheduleList As New ScheduleListItems
        Dim sqlText As New StringBuilder
        Dim searchFilters As Filters
        searchFilters = New Filters

        Try
            If (householdId.Length > 0) Then
                sqlText.Append(BuildApptQueryPart1())
                ' The appointment half filters on A.HouseholdId and the class half on
                ' H.HouseholdId, which are the same aliases GetSchedules uses.
                sqlText.Append(" WHERE A.HouseholdId= '" & Replace(householdId, "'", "''") & "' ")
                sqlText.Append(" UNION        ")
                sqlText.Append(ControlChars.NewLine)
                sqlText.Append(BuildApptQueryPart2(False))
                sqlText.Append(" WHERE H.HouseholdId='" & Replace(householdId, "'", "''") & "' ")
            Else
                Throw New Exception("householdId required.")
            End If

            PopulateScheduleListItemBOC(sqlText.ToString, scheduleList)
            Return scheduleList
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            sqlText = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs a stored query template once per clinic and gathers every result row into one list. The
    ''' list is created up front, so an empty list is returned rather than Nothing when no rows
    ''' match.
    ''' </summary>
    Public Function GetKeptVsMissedAppointmentList(endDate As DateTime, startDate As DateTime, clinicIds As String, agencyId As String) As KeptVsMissedAppointmentsListItems

        Dim Sql As String = String.Empty
        Dim keptAndMissedAppointmentsList As New KeptVsMissedAppointmentsListItems()
        Dim myDS As DataSet
        Dim myDT As DataTable
        Dim row As DataRow
        Dim keptAndMissedAppointments As KeptVsMissedAppointmentsListItem
        Dim clinicArray As String()
        Dim num As Integer
        Dim strSQL As String = ""

        Try
            ' The template text comes from the first value returned by
            ' V_KEPT_VS_MISSED_APPOINTMENT. It must contain {STARTDATE}, {ENDDATE}, {AGENCYID} and
            ' {SERVICESITEID} for the filters below to take effect.
            Sql = CStr(DBHelper.ExecuteScalar("select sqltext from V_KEPT_VS_MISSED_APPOINTMENT"))

            ' A comma in clinicIds selects one query per clinic. For "A1,B2" the template runs
            ' twice, once with A1 and once with B2, and the rows are appended in that order.
            ' Elements are not trimmed, so "A1, B2" sends " B2".
            If InStr(clinicIds, ",") > 0 Then
                clinicArray = clinicIds.Split(","c)
                For num = 0 To UBound(clinicArray)
                    ' Each pass starts again from the untouched template Sql, because writing the
                    ' replacements back into Sql would remove the placeholders after the first
                    ' clinic. The dates are turned into text in the current culture.
                    strSQL = Sql.Replace("{STARTDATE}", startDate)
                    strSQL = strSQL.Replace("{ENDDATE}", endDate)
                    strSQL = strSQL.Replace("{AGENCYID}", Replace(agencyId, "'", "''"))
                    strSQL = strSQL.Replace("{SERVICESITEID}", Replace(clinicArray(num), "'", "''"))
                    myDS = DBHelper.ExecuteDataSet(strSQL)
                    ' A result that holds no tables adds nothing for that clinic.
                    If myDS.Tables.Count > 0 Then
                        myDT = myDS.Tables(0)
                        For Each row In myDT.Rows
                            keptAndMissedAppointments = New KeptVsMissedAppointmentsListItem
                            ' Columns holding DBNull are skipped, so the matching property keeps
                            ' its default value. For the count columns that default is 0 unless
                            ' the item type sets another.
                            If row.Item("AgencyId") IsNot System.DBNull.Value Then keptAndMissedAppointments.AgencyId = CStr(row.Item("AgencyId"))
                            If row.Item("ClinicId") IsNot System.DBNull.Value Then keptAndMissedAppointments.ClinicId = CStr(row.Item("ClinicId"))
                            If row.Item("ServiceSiteName") IsNot System.DBNull.Value Then keptAndMissedAppointments.ClinicName = CStr(row.Item("ServiceSiteName"))
                            If row.Item("AppointmentTypeId") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentTypeId = CInt(row.Item("AppointmentTypeId"))
                            If row.Item("AppointmentDescription") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentDescription = CStr(row.Item("AppointmentDescription"))
                            If row.Item("AppointmentDate") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentDate = CDate(row.Item("AppointmentDate"))
                            If row.Item("AppointmentKept") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentKept = CInt(row.Item("AppointmentKept"))
                            If row.Item("AppointmentMissed") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentMissed = CInt(row.Item("AppointmentMissed"))
                            If row.Item("ConfirmedAppointmentKept") IsNot System.DBNull.Value Then keptAndMissedAppointments.ConfirmedAppointmentkept = CInt(row.Item("ConfirmedAppointmentKept"))
                            If row.Item("ConfirmedAppointmentMissed") IsNot System.DBNull.Value Then keptAndMissedAppointments.ConfirmedAppointmentMissed = CInt(row.Item("ConfirmedAppointmentMissed"))
                            keptAndMissedAppointmentsList.Add(keptAndMissedAppointments)
                        Next
                        strSQL = ""
                    End If
                Next
            Else
                ' With a single clinic the template is used only once, so the replacements are
                ' written back into Sql directly.
                Sql = Sql.Replace("{STARTDATE}", startDate)
                Sql = Sql.Replace("{ENDDATE}", endDate)
                Sql = Sql.Replace("{AGENCYID}", Replace(agencyId, "'", "''"))
                Sql = Sql.Replace("{SERVICESITEID}", Replace(clinicIds, "'", "''"))
                myDS = DBHelper.ExecuteDataSet(Sql)
                If myDS.Tables.Count > 0 Then
                    myDT = myDS.Tables(0)
                    For Each row In myDT.Rows
                        keptAndMissedAppointments = New KeptVsMissedAppointmentsListItem

                        If row.Item("AgencyId") IsNot System.DBNull.Value Then keptAndMissedAppointments.AgencyId = CStr(row.Item("AgencyId"))
                        If row.Item("ClinicId") IsNot System.DBNull.Value Then keptAndMissedAppointments.ClinicId = CStr(row.Item("ClinicId"))
                        If row.Item("ServiceSiteName") IsNot System.DBNull.Value Then keptAndMissedAppointments.ClinicName = CStr(row.Item("ServiceSiteName"))
                        If row.Item("AppointmentTypeId") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentTypeId = CInt(row.Item("AppointmentTypeId"))
                        If row.Item("AppointmentDescription") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentDescription = CStr(row.Item("AppointmentDescription"))
                        If row.Item("AppointmentDate") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentDate = CDate(row.Item("AppointmentDate"))
                        If row.Item("AppointmentKept") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentKept = CInt(row.Item("AppointmentKept"))
                        If row.Item("AppointmentMissed") IsNot System.DBNull.Value Then keptAndMissedAppointments.AppointmentMissed = CInt(row.Item("AppointmentMissed"))
                        If row.Item("ConfirmedAppointmentKept") IsNot System.DBNull.Value Then keptAndMissedAppointments.ConfirmedAppointmentkept = CInt(row.Item("ConfirmedAppointmentKept"))
                        If row.Item("ConfirmedAppointmentMissed") IsNot System.DBNull.Value Then keptAndMissedAppointments.ConfirmedAppointmentMissed = CInt(row.Item("ConfirmedAppointmentMissed"))
                        keptAndMissedAppointmentsList.Add(keptAndMissedAppointments)
                    Next
                End If
            End If

            Return keptAndMissedAppointmentsList
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the member's PreScreeningComments, which SaveAppointment keeps in step with the
    ''' latest appointment comment. The id is trimmed and its quotes are doubled, and a DBNull value
    ''' becomes String.Empty.
    ''' </summary>
    Public Function GetPrescreeningComments(ByVal stateRalrivelId As String) As String
        Dim sql As New Text.StringBuilder
        Dim commentsadd As String = String.Empty
        Try
            sql.Append("Select PreScreeningComments from MEMBER")
            sql.Append(" where Statewicid = '")
            sql.Append(Replace(stateRalrivelId.Trim, "'", "''"))
            sql.Append("'")

            Dim oComments As Object = DBHelper.ExecuteScalar(sql.ToString)

            If Not (IsDBNull(oComments)) Then
                commentsadd = CStr(oComments)
            End If

            sql = Nothing
            Return commentsadd
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Moves one enrollment to another class schedule inside a single transaction. The enrollment
    ''' is pointed at the new schedule, the original schedule's SeatFilled goes down by one and the
    ''' new schedule's goes up by one. For example, an original at 5 and a target at 3 end at 4 and
    ''' 4. If both ids are equal, the count ends unchanged.
    ''' </summary>
    Public Sub RescheduleGroupClass(ByVal origClassScheduleId As Integer _
                            , ByVal newClassScheduleId As Integer _
                            , ByVal stateRalrivelId As String _
                            , ByVal enrollmentId As Int32 _
                            , ByVal householdId As String _
                            , ByVal isQueued As Boolean)
        Dim enrollmentRecord As New ClassEnrollment
        Dim scheduleRecord As ClassSchedule
        Try
            With DBHelper
                enrollmentRecord.EnrollmentId = enrollmentId
                ' The enrollment is loaded before BeginTrans, so this read happens before the
                ' transaction starts.
                DBHelper.Load(enrollmentRecord)

                .BeginTrans()

                ' The caller's stateRalrivelId, householdId and isQueued replace the stored values
                ' along with the new schedule id.
                With enrollmentRecord
                    .ClassScheduleId = newClassScheduleId
                    .StateWicId = stateRalrivelId
                    .HouseholdId = householdId
                    If (isQueued) Then
                        .IsQueuedNotice = True
                    Else
                        .IsQueuedNotice = False
                    End If
                End With
                .Save(enrollmentRecord)
                scheduleRecord = New ClassSchedule
                scheduleRecord.ClassScheduleId = origClassScheduleId
                .Load(scheduleRecord)
                ' The guard keeps SeatFilled from going below zero. An original schedule already
                ' at 0 stays at 0 while the new one still gains a seat.
                If (scheduleRecord.SeatFilled > 0) Then
                    scheduleRecord.SeatFilled -= 1
                End If
                .Save(scheduleRecord)
                scheduleRecord = Nothing

                scheduleRecord = New ClassSchedule
                scheduleRecord.ClassScheduleId = newClassScheduleId
                .Load(scheduleRecord)
                ' The target schedule's count is raised without any condition.
                scheduleRecord.SeatFilled += 1

                .Save(scheduleRecord)
                .CommitTrans()
            End With
        Catch ex As Exception
            ' Rolling back undoes the enrollment move and both seat changes together, so the
            ' counts never reflect a half-finished move.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            enrollmentRecord = Nothing
            scheduleRecord = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Adds one seat to the schedule and inserts a new enrollment in one transaction. The
    ''' schedule's ClassTypeId is overwritten with typeId on every enrollment.
    ''' </summary>
    Public Sub SaveClassEnrollment(ByVal classScheduleId As Integer _
                        , ByVal stateRalrivelId As String _
                        , ByVal householdId As String _
                        , ByVal isQueued As Boolean _
                        , ByVal typeId As Int32)
        Dim enrollmentRecord As New ClassEnrollment
        Dim scheduleRecord As New ClassSchedule
        Try
            With DBHelper
                .BeginTrans()

                scheduleRecord.ClassScheduleId = classScheduleId
                .Load(scheduleRecord)
                scheduleRecord.ClassTypeId = typeId
                scheduleRecord.SeatFilled += 1
                .Save(scheduleRecord)

                ' No EnrollmentId is assigned, so this record is a new enrollment rather than a
                ' reload of an existing one.
                With enrollmentRecord
                    .StateWicId = stateRalrivelId
                    .ClassScheduleId = classScheduleId
                    .HouseholdId = householdId
                    If (isQueued) Then
                        .IsQueuedNotice = True
                    Else
                        .IsQueuedNotice = False
                    End If
                End With

                .Save(enrollmentRecord)

                .CommitTrans()
            End With
        Catch ex As Exception
            ' The rollback also undoes the SeatFilled increment. As a result, a duplicate
            ' enrollment leaves the seat count unchanged even though the error is swallowed.
            DBHelper.RollbackTrans()
            ' A duplicate is recognised only by the text "duplicate key" in the message, compared
            ' case-insensitively. The call then returns normally, while every other error is
            ' rethrown.
            If (InStr(ex.Message, "duplicate key", CompareMethod.Text)) Then
                'just ignore duplicate
            Else
                Throw ex
            End If

        Finally
            enrollmentRecord = Nothing
            scheduleRecord = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only the first element of appointmentIds is used, and an empty list fails when that element
    ''' is read. A type of "1" looks up an appointment by A.AppointmentId, and any other value looks
    ''' up a class enrollment by CE.EnrollmentID.
    ''' </summary>
    Public Function GetSchedules(ByVal appointmentIds As ArrayList, ByVal type As String) As AppointmentListItems
        Dim list As New AppointmentListItems
        Dim searchFilters As New Filters
        Dim sqlText As New StringBuilder
        Try
            If type = "1" Then
                sqlText.Append(BuildApptQueryPart1())
                ' The id goes through CLng and the invariant culture, so the SQL receives plain
                ' digits whatever the current culture is.
                sqlText.Append(" WHERE A.AppointmentId=" & CLng(appointmentIds(0)).ToString(Globalization.CultureInfo.InvariantCulture))
                PopulateAppointmentListItemBOC(sqlText.ToString, list)
            Else
                sqlText.Append(BuildApptQueryPart2(False))
                sqlText.Append(ControlChars.NewLine)
                sqlText.Append(" WHERE CE.EnrollmentID=" & CLng(appointmentIds(0)).ToString(Globalization.CultureInfo.InvariantCulture))
                PopulateAppointmentListItemBOC(sqlText.ToString, list)
            End If

            Return list
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts the appointment when AppointmentId is 0 and otherwise updates the stored row. The
    ''' method then copies Comments into the member's PreScreeningComments and returns the saved row
    ''' as read back through GetSchedules. It opens its own transaction only when none is active,
    ''' and ownsTrans records this so that only that transaction is committed or rolled back here.
    ''' </summary>
    Public Function SaveAppointment(ByVal appointment As Appointment) As AppointmentListItem
        Dim apptBOC As AppointmentListItems
        Dim appt As New Appointment
        Dim apptIds As New ArrayList
        Dim savedAppt As Appointment = New Appointment
        Dim memInfo As New WIC.Participant.Member
        Dim returning As AppointmentListItem
        Dim ownsTrans As Boolean = False

        Try
            If (DBHelper.Transaction Is Nothing) Then
                DBHelper.BeginTrans()
                ownsTrans = True
            End If
            If (appointment.AppointmentId = 0) Then
                DBHelper.Save(appointment)
                memInfo.StateWicId = appointment.StateWicId
                DBHelper.Load(memInfo)
                memInfo.PreScreeningComments = appointment.Comments
                DBHelper.Save(memInfo)
            Else
                ' Updates load the stored row and copy the listed fields onto it, so any field not
                ' copied here keeps its stored value.
                appt.AppointmentId = appointment.AppointmentId
                DBHelper.Load(appt)
                With appt
                    .AgencyId = appointment.AgencyId
                    .AppointmentTime = appointment.AppointmentTime
                    .AppointmentTypeId = appointment.AppointmentTypeId
                    .ApptDate = appointment.ApptDate
                    .ClinicId = appointment.ClinicId
                    .Duration = appointment.Duration
                    .HouseholdId = appointment.HouseholdId
                    .IsConfirmed = appointment.IsConfirmed
                    .IsFollowUpComplete = appointment.IsFollowUpComplete
                    .IsNoticeQueued = appointment.IsNoticeQueued
                    .ResourceColumn = appointment.ResourceColumn
                    .ResourceId = appointment.ResourceId
                    .StateWicId = appointment.StateWicId
                    .WasApptKept = appointment.WasApptKept
                    .FollowUpComments = appointment.FollowUpComments
                    .Comments = appointment.Comments
                    .FollowUpDate = appointment.FollowUpDate
                    .WasMissedNoticeProduced = appointment.WasMissedNoticeProduced
                    .ConfirmedDate = appointment.ConfirmedDate
                    .ConfirmedComment = appointment.ConfirmedComment
                End With

                DBHelper.Save(appt)
                ' Both branches write appointment.Comments to the member's record, so
                ' GetPrescreeningComments returns the most recently saved appointment comment.
                memInfo.StateWicId = appointment.StateWicId
                DBHelper.Load(memInfo)
                memInfo.PreScreeningComments = appointment.Comments
                DBHelper.Save(memInfo)
            End If
            ' For a new appointment, the read-back finds the row only if Save has filled in
            ' appointment.AppointmentId. The lookup runs before the commit, while this method's
            ' transaction is still open.
            apptIds.Add(appointment.AppointmentId)
            apptBOC = GetSchedules(apptIds, "1")
            If (ownsTrans AndAlso DBHelper.Transaction IsNot Nothing) Then
                DBHelper.CommitTrans()
            End If
            If (apptBOC.Count > 0) Then
                Return apptBOC.Item(0)
            Else
                ' When the read-back finds nothing, a bare item carrying only the id is returned
                ' instead of Nothing.
                returning = New AppointmentListItem
                returning.AppointmentId = appointment.AppointmentId
                Return returning
            End If
        Catch ex As Exception
            ' A transaction begun by an outer caller is not rolled back here, and the rethrown
            ' exception leaves that caller to decide.
            If ownsTrans AndAlso Not (DBHelper.Transaction Is Nothing) Then
                DBHelper.RollbackTrans()
            End If

            Throw ex

        Finally
            apptBOC = Nothing
            apptIds = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Only AppointmentId is set before Delete, which identifies the row to remove. The member's
    ''' PreScreeningComments written by SaveAppointment are left as they are.
    ''' </summary>
    Public Sub DeleteAppointment(ByVal ApptId As Integer)

        Dim apptBO As New Appointment
        Try
            apptBO.AppointmentId = ApptId
            DBHelper.Delete(apptBO)

        Catch ex As Exception
            Throw ex
        Finally
            apptBO = Nothing
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


End Class
End Namespace
