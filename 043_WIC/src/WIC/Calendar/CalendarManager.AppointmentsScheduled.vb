' Answers scheduling questions for the calendar by building SQL text and running it through the
' shared DBHelper. The questions are whether appointments or enrolled group classes exist for an
' agency, clinic and date, optionally narrowed to a resource, a time window or one participant.
' The checks query the appointment table first and look at class schedules joined to enrollments
' only when that count is zero. The file also builds the class-enrollment row query, loads
' appointment list items, deletes holidays, runs the class enrollment report procedure and reads
' the highest resource sort order. Most methods close DBHelper's connection on exit unless a
' transaction is active, so a caller's open transaction keeps its connection.
Imports System.Collections.Generic
Imports System.Text
Imports WIC.Calendar.Mapping
Imports WIC.WICParticipant
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Filter
Imports WIC.Common
Imports WIC.Security
Imports WIC.Participant
Imports System.Linq
Imports WIC.WICAppointment
Imports WIC.Schedule
Imports System.Globalization
Imports Wic.MailMerge
Imports WIC.Common.Core
Imports System.Data.SqlClient
Imports WIC.LocalCache.Cache

Namespace WIC.Calendar

    Partial Public Class CalendarManager
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>
        ''' Builds the SELECT and FROM text for group-class enrollments, shaped as appointment rows
        ''' and tagged with TYPE 'CE'. No WHERE clause is added, so the caller must append its own
        ''' filters after the returned text. UseLeftJoins is passed ByRef, but the method only reads
        ''' it to choose between inner and outer joins for the enrollment, member, status and
        ''' household tables.
        ''' </summary>
        Private Function BuildApptQueryPart2( _
            Optional ByRef UseLeftJoins As Boolean = False) As String

            Dim sb As New StringBuilder

            sb.Append("SELECT      CS.AgencyId,                                                                                       " & vbCrLf)
            ' With left joins, a class schedule with no enrollment still yields a row, and its Id
            ' falls back to 0 instead of NULL.
            sb.Append("            ISNULL(CE.EnrollmentID, 0)             AS Id,                                                      " & vbCrLf)
            sb.Append("            CS.Classdate                           AS ScheduleDate,                                            " & vbCrLf)
            sb.Append("            CS.ClassTime                           AS ScheduleTime,                                            " & vbCrLf)
            ' The reminder date counts back ClassReminderInterval days from the class date, or 7
            ' days when the class type has no interval. For example, a class on the 20th with an
            ' interval of 3 gives the 17th, and with no interval it gives the 13th.
            sb.Append("            CASE                                                                                               " & vbCrLf)
            sb.Append("                WHEN CT.ClassReminderInterval IS NOT NULL                                                      " & vbCrLf)
            sb.Append("                THEN DATEADD(DAY,CT.ClassReminderInterval * -1,CS.Classdate)                                   " & vbCrLf)
            sb.Append("                ELSE DATEADD(DAY,-7,CS.Classdate)                                                              " & vbCrLf)
            sb.Append("            END                                    AS ClassReminderDate,                                       " & vbCrLf)
            sb.Append("            CS.ClassTypeId                         AS TypeId,                                                  " & vbCrLf)
            ' Every class row carries this fixed type description, whatever its class type is.
            sb.Append("            'Group Nutrition'                      AS TypeDescription,                                         " & vbCrLf)
            sb.Append("            CS.Duration,                                                                                       " & vbCrLf)
            sb.Append("            CS.AppointmentResourceId,                                                                          " & vbCrLf)
            sb.Append("            AR.Name                                AS ResourceName,                                            " & vbCrLf)
            ' The ISNULL defaults let rows that have no household or member (possible only with
            ' left joins) come back as 0 or empty strings rather than NULL.
            sb.Append("            ISNULL(H.HouseholdID,          0)      AS HouseholdID,                                             " & vbCrLf)
            sb.Append("            ISNULL(H.Telephone1,           '')     AS Telephone,                                               " & vbCrLf)
            sb.Append("            ISNULL(H.Comment1,             '')     AS Comment,                                                " & vbCrLf)
            sb.Append("            ISNULL(H.AuthRepFirstName,     '')     AS AuthRepFirstName,                                        " & vbCrLf)
            sb.Append("            ISNULL(H.AuthRepMiddleinitial, '')     AS AuthRepMiddleName,                                       " & vbCrLf)
            sb.Append("            ISNULL(H.AuthRepLastName,      '')     AS AuthRepLastName,                                         " & vbCrLf)
            sb.Append("            ISNULL(CE.StateWICID,         '')      AS StateWICID,                                              " & vbCrLf)
            sb.Append("            CS.ServiceSiteId                       AS ClinicId,                                                " & vbCrLf)
            sb.Append("            SS.ServiceSiteName                     AS ClinicName,                                              " & vbCrLf)
            sb.Append("            SS.EmailAddress                        AS ClinicEmail,                                             " & vbCrLf)
            sb.Append("            SS.ADDRESS                             AS ClinicAddress,                                           " & vbCrLf)
            sb.Append("            SS.CITY                                AS ClinicCity,                                              " & vbCrLf)
            sb.Append("            SS.STATECD                             AS ClinicState,                                             " & vbCrLf)
            sb.Append("            SS.ZIPCODE                             AS ClinicZip,                                               " & vbCrLf)
            sb.Append("            SS.TELEPHONE                           AS ClinicPhone,                                             " & vbCrLf)
            ' MemberName is last name, a space, first name, and the middle initial when one
            ' exists. Trailing padding is trimmed from the last name and the initial. For example,
            ' Smith, Ann and Q give "Smith Ann Q", and without an initial they give "Smith Ann".
            sb.Append("            CASE                                                                                               " & vbCrLf)
            sb.Append("                WHEN M.MIDDLEINITIAL IS NULL                                                                   " & vbCrLf)
            sb.Append("                THEN RTRIM(ISNULL(M.LASTNAME,'')) + ' ' + ISNULL(M.FIRSTNAME,'')                               " & vbCrLf)
            sb.Append("                ELSE RTRIM(ISNULL(M.LASTNAME,'')) + ' ' + ISNULL(M.FIRSTNAME,'') + ' ' + RTRIM(M.MIDDLEINITIAL)" & vbCrLf)
            sb.Append("            END                                    AS MemberName,                                              " & vbCrLf)
            ' FormattedMemberName adds a comma after the last name and a period after the initial.
            ' For example, "Smith, Ann Q." or "Smith, Ann". With no member row at all, the result
            ' is just ", ".
            sb.Append("            CASE                                                                                               " & vbCrLf)
            sb.Append("            WHEN M.MIDDLEINITIAL IS NULL                                                                       " & vbCrLf)
            sb.Append("            THEN RTRIM(ISNULL(M.LASTNAME,'')) + ', ' + ISNULL(M.FIRSTNAME,'')                                  " & vbCrLf)
            sb.Append("            ELSE RTRIM(ISNULL(M.LASTNAME,'')) + ', ' + ISNULL(M.FIRSTNAME,'') + ' ' + RTRIM(M.MIDDLEINITIAL) + '.'" & vbCrLf)
            sb.Append("            END                         AS FormattedMemberName,             " & vbCrLf)
            ' A missing birth date is replaced by a fixed placeholder date rather than returned as
            ' NULL.
            sb.Append("            ISNULL(M.DateOfBirth, '1/1/1900')      AS DateOfBirth,                                             " & vbCrLf)
            sb.Append("            ISNULL(M.HighRisk,           'N')      AS HighRisk,                                                " & vbCrLf)
            sb.Append("            ISNULL(M.WICStatus,           '')      AS WicStatusCode,                                           " & vbCrLf)
            sb.Append("            ISNULL(WS.DESCRIPTION,        '')      AS WicStatus,                                               " & vbCrLf)
            sb.Append("            CT.Topic                               AS GroupTopic,                                              " & vbCrLf)
            sb.Append("            ISNULL(H.LANGUAGEPREFERENCE,  '')      AS LanguagePreferred,                                       " & vbCrLf)
            ' The language description comes from the class schedule's LANGUAGE column through the
            ' dictionary join. It does not come from the household's preference, which is returned
            ' separately just above.
            sb.Append("            RD.DESCRIPTION                         AS LANGUAGE,                                                " & vbCrLf)
            sb.Append("            CE.Confirmed                           AS Confirmed,                                               " & vbCrLf)
            sb.Append("            CE.ConfirmedDate                       AS ConfirmedDate,                                           " & vbCrLf)
            sb.Append("            CE.ConfirmedComment                    AS ConfirmedComment,                                        " & vbCrLf)
            ' Appointment-only fields such as the create date, prescreening, follow-up and
            ' appointment comments have no source in class enrollment, so they are returned as
            ' NULL.
            sb.Append("            NULL                                   AS CreateDate,                                              " & vbCrLf)
            sb.Append("            NULL                                   AS PrescreeningComments,                                    " & vbCrLf)
            ' ScheduleKept and AppointmentKept both read EnrollmentKept, so the two columns always
            ' match for class rows.
            sb.Append("            ISNULL(CE.EnrollmentKept,     'N')     AS ScheduleKept,                                            " & vbCrLf)
            sb.Append("            NULL                                   AS FOLLOWUPDATE,                                            " & vbCrLf)
            sb.Append("            NULL                                   AS Followupcomments,                                        " & vbCrLf)
            sb.Append("            NULL                                   AS AppointmentComments,                                     " & vbCrLf)
            sb.Append("            NULL                                   AS MissedAppointmentNotice,                                 " & vbCrLf)
            sb.Append("            ISNULL(CE.QueuedNotice,         'N')   AS QUEUEDNOTICE,                                            " & vbCrLf)
            sb.Append("            ISNULL(CE.EnrollmentKept,       'N')   AS AppointmentKept,                                         " & vbCrLf)
            sb.Append("            ISNULL(CE.MissedNoticeProduced, 'N')   AS MISSEDNOTICEPRODUCED,                                    " & vbCrLf)
            sb.Append("            CS.ResourceColumn,                                                                                 " & vbCrLf)
            sb.Append("            ISNULL(M.MIDDLEINITIAL, '')            AS MIDDLEINITIAL,                                           " & vbCrLf)
            sb.Append("            ISNULL(M.LASTNAME,      '')            AS LASTNAME,                                                " & vbCrLf)
            sb.Append("            ISNULL(M.FIRSTNAME,     '')            AS FIRSTNAME,                                               " & vbCrLf)
            sb.Append("            ISNULL(H.MAILADDRESS,   '')            AS MemberAddress,                                           " & vbCrLf)
            sb.Append("            ISNULL(H.MAILCITY,      '')            AS MemberCity,                                              " & vbCrLf)
            sb.Append("            ISNULL(H.MAILSTATE,     '')            AS MemberState,                                             " & vbCrLf)
            sb.Append("            ISNULL(H.MAILZIP,       '')            AS MemberZip,                                               " & vbCrLf)
            sb.Append("            ISNULL(H.EMAILADDRESS,  '')            AS MemberEmail,                                             " & vbCrLf)
            ' The literal TYPE value marks each row as coming from class enrollment, not from the
            ' appointment table.
            sb.Append("            'CE'                        AS TYPE                                                                " & vbCrLf)

            ' The nolock hints read without taking shared locks, so results can include
            ' uncommitted changes from other sessions.
            sb.Append("FROM        ClassSchedule           CS (nolock)                                                                " & vbCrLf)
            ' These joins are always inner joins. A schedule whose class type, resource or service
            ' site is missing drops out. The site must also match on agency, not only on its id.
            sb.Append("JOIN        ClassType               CT (nolock) ON  CS.ClassTypeId           = CT.ClassTypeID                  " & vbCrLf)
            sb.Append("JOIN        AppointmentResource     AR (nolock) ON  CS.AppointmentResourceId = AR.AppointmentResourceId        " & vbCrLf)
            sb.Append("JOIN        ServiceSite             SS (nolock) ON  CS.ServiceSiteId         = SS.ServiceSiteId                " & vbCrLf)
            sb.Append("                                                AND CS.AgencyId              = SS.AgencyId                     " & vbCrLf)

            ' Left joins keep class schedules that have no enrollment, and enrollments whose
            ' member, status or household is missing, with the defaulted values above. Inner joins
            ' return only enrolled members that have a status and a household.
            If UseLeftJoins Then
                sb.Append("LEFT JOIN   ClassEnrollment         CE (nolock) ON  CS.ClassScheduleID       = CE.ClassScheduleID              " & vbCrLf)
                sb.Append("LEFT JOIN   Member                  M  (nolock) ON  CE.StateWicId            = M.StateWicId                    " & vbCrLf)
                sb.Append("LEFT JOIN   WicStatus               WS (nolock) ON  M.WicStatus              = WS.WicStatus                    " & vbCrLf)
                sb.Append("LEFT JOIN   Household               H  (nolock) ON  M.HouseholdID            = H.HouseholdID                   " & vbCrLf)
            Else
                sb.Append("JOIN        ClassEnrollment         CE (nolock) ON  CS.ClassScheduleID       = CE.ClassScheduleID              " & vbCrLf)
                sb.Append("JOIN        Member                  M  (nolock) ON  CE.StateWicId            = M.StateWicId                    " & vbCrLf)
                sb.Append("JOIN        WicStatus               WS (nolock) ON  M.WicStatus              = WS.WicStatus                    " & vbCrLf)
                sb.Append("JOIN        Household               H  (nolock) ON  M.HouseholdID            = H.HouseholdID                   " & vbCrLf)
            End If

            ' The language join stays an inner join in both modes. A schedule whose LANGUAGE value
            ' has no entry in the dictionary's LANGUAGE category is excluded even when
            ' UseLeftJoins is true.
            sb.Append("JOIN        ReferenceDictionary     RD (nolock) ON  RD.ExternalId            = CS.LANGUAGE                     " & vbCrLf)
            sb.Append("                                                AND RD.Category              = 'LANGUAGE'                      " & vbCrLf)

            Return sb.ToString

        End Function

        ''' <summary>
        ''' Loads appointment list items for one day. It starts from BuildApptQueryPart1's text,
        ''' whose appointment alias A is filtered here by agency, clinic, date and, optionally, a
        ''' set of appointment ids. PopulateAppointmentListItemBOC fills the returned collection.
        ''' agencyId, clinicId and changedAppointmentIds must not be Nothing, because the code calls
        ''' methods on each of them directly.
        ''' </summary>
        Private Function GetAppointmentListItems( _
            ByVal agencyId As String, _
            ByVal clinicId As String, _
            ByVal appointmentDate As Date, _
            ByVal changedAppointmentIds As ArrayList) _
            As AppointmentListItems


            Dim sb As New StringBuilder()
            Dim sbList As New StringBuilder()
            Dim retAList As New AppointmentListItems()

            Try

                sb.Append(BuildApptQueryPart1())
                ' WHERE 1=1 lets every optional filter below start with AND, however many of them
                ' apply.
                sb.Append(" WHERE 1=1 ")
                ' An empty agency or clinic id skips that filter, so the query then covers all
                ' agencies or all sites.
                If Not agencyId.Equals(String.Empty) Then
                    sb.Append(" AND A.AGENCYID='" & EscapeSqlText(agencyId) & "' ")
                End If
                If Not clinicId.Equals(String.Empty) Then
                    sb.Append(" AND A.ServiceSiteId= '" & EscapeSqlText(clinicId) & "' ")
                End If
                ' A Date equal to Nothing is the default value (year 1 at midnight). In that case
                ' the filter uses the day 365 days before today instead of the caller's date.
                If appointmentDate = Nothing Then
                    sb.Append(" AND A.AppointmentDate= '" & Today.Subtract(New TimeSpan(365, 0, 0, 0)) & "' ")
                Else
                    ' ToShortDateString follows the current culture's format, so SQL Server must
                    ' be able to parse that text as a date.
                    sb.Append(" AND A.AppointmentDate= '" & appointmentDate.ToShortDateString & "' ")
                End If
                ' An empty list adds no id filter. A non-empty list limits the result to those
                ' appointment ids.
                If changedAppointmentIds.Count > 0 Then

                    Dim i As Integer

                    sbList.Append("(")

                    ' Each id is converted to text with the invariant culture, escaped and wrapped
                    ' in quotes. For example, ids 12 and 15 build ('12','15') once the trailing
                    ' comma is removed.
                    For i = 0 To changedAppointmentIds.Count - 1
                        sbList.Append("'")
                        sbList.Append(EscapeSqlText(Convert.ToString(changedAppointmentIds.Item(i), CultureInfo.InvariantCulture)))
                        sbList.Append("'")
                        sbList.Append(",")
                    Next

                    ' This drops the comma left after the last id. This branch runs only when the
                    ' list has at least one id, so the comma is always there.
                    sbList.Remove(Len(sbList.ToString) - 1, 1)
                    sbList.Append(")")

                    sb.Append(" AND A.AppointmentId IN ")
                    sb.Append(sbList.ToString)

                End If

                PopulateAppointmentListItemBOC(sb.ToString, retAList)

                Return retAList

            Catch ex As Exception
                Throw ex
            Finally
                sb = Nothing
                sbList = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Returns True when the clinic has any appointment on the date, or failing that any class
        ''' on the date with at least one enrollment. The date is concatenated using VB's default
        ''' Date-to-string conversion and compared as text parsed by the server.
        ''' </summary>
        Public Function AppointmentsScheduledForDate(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date) As Boolean
            Try
                Dim sqlStr As String = _
                        "select count(*) from dbo.appointment   " & vbCrLf & _
                        " where servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " And agencyID = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and appointmentdate = '" & appointmentDate & "' "
                ' The class query runs only when the appointment count is zero, so a day with
                ' appointments costs one query.
                If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                    Return True
                Else
                    ' The inner join to classenrollment means a scheduled class with no one
                    ' enrolled does not count as scheduled.
                    sqlStr = _
                        " select count(*) " & vbCrLf & _
                        " from dbo.classschedule CS (nolock) " & vbCrLf & _
                        " inner join dbo.classenrollment CE (nolock) on CS.classscheduleid = CE.classscheduleid " & vbCrLf & _
                        " where CS.agencyid = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and CS.servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " and CS.classdate = '" & appointmentDate & "' "
                    If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
                Throw ex
            Finally
                ' The connection is closed only outside a transaction. Closing it inside one would
                ' break the caller's pending transactional work.
                If Not DBHelper.inTransaction Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Time-overlap test on HHMM strings cast to int. A row clashes when it starts before
        ''' endTime and its start plus duration is past startTime. The bounds are exclusive: an
        ''' appointment at 0900 for 30 ends at 0930, so a request starting at 0930 does not clash.
        ''' </summary>
        Public Function AppointmentsScheduledForDateTime(ByVal agencyID As String, _
            ByVal clinicID As String, _
            ByVal appointmentDate As Date, _
            ByVal startTime As String, _
            ByVal endTime As String) As Boolean

            Try
                ' The first time test compares raw HHMM integers, while the second converts to
                ' minutes since midnight before adding duration. For example, an appointment at
                ' 0945 for 30 minutes gives 9*60+45+30 = 615, and a request starting at 1000 gives
                ' 600, so 615 > 600 is a clash when 0945 is before endTime. startTime and endTime
                ' must be digit-only text or the server's convert fails and the exception
                ' propagates.
                Dim sqlStr As String = _
                        "select count(*) from dbo.appointment   " & vbCrLf & _
                        " where servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " And agencyID = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and appointmentdate = '" & appointmentDate & "' " & vbCrLf & _
                        " and convert(int, appointmenttime) < convert(int,'" & EscapeSqlText(endTime) & "') " & vbCrLf & _
                        " and (convert(int, appointmenttime) / 100) * 60 + convert(int, appointmenttime) % 100 + convert(int, duration) >  (convert(int,'" & EscapeSqlText(startTime) & "') / 100) * 60 + convert(int,'" & EscapeSqlText(startTime) & "') % 100 "

                If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                    Return True
                Else
                    ' The same overlap test is applied to class times, again counting only classes
                    ' that have at least one enrollment.
                    sqlStr = _
                        " select count(*) " & vbCrLf & _
                        " from dbo.classschedule CS (nolock) " & vbCrLf & _
                        " inner join dbo.classenrollment CE (nolock) on CS.classscheduleid = CE.classscheduleid " & vbCrLf & _
                        " where CS.agencyid = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and CS.servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " and CS.classdate = '" & appointmentDate & "' " & vbCrLf & _
                        " and convert(int, classtime) < convert(int,'" & EscapeSqlText(endTime) & "') " & vbCrLf & _
                        " and (convert(int, classtime) / 100) * 60 + convert(int, classtime) % 100 + convert(int, duration) >  (convert(int,'" & EscapeSqlText(startTime) & "') / 100) * 60 + convert(int,'" & EscapeSqlText(startTime) & "') % 100 "
                    If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Same check as AppointmentsScheduledForDate, restricted to one appointment resource. When
        ''' includeClasses is False, a zero appointment count returns False without looking at
        ''' classes.
        ''' </summary>
        Public Function AppointmentsScheduledForResource(ByVal agencyID As String, _
            ByVal clinicID As String, _
            ByVal appointmentDate As Date, _
            ByVal appointmentResourceID As String, _
            ByVal includeClasses As Boolean) As Boolean
            Try
                Dim sqlStr As String = _
                        "select count(*) from dbo.appointment   " & vbCrLf & _
                        " where servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " And agencyID = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and appointmentdate = '" & appointmentDate & "' " & vbCrLf & _
                        " and appointmentresourceid = '" & EscapeSqlText(appointmentResourceID) & "' "
                If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                    Return True
                Else
                    If includeClasses Then
                        sqlStr = _
                            " select count(*) " & vbCrLf & _
                            " from dbo.classschedule CS (nolock) " & vbCrLf & _
                            " inner join dbo.classenrollment CE (nolock) on CS.classscheduleid = CE.classscheduleid " & vbCrLf & _
                            " where CS.agencyid = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                            " and CS.servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                            " and CS.classdate = '" & appointmentDate & "' " & vbCrLf & _
                            " and CS.appointmentresourceid = '" & EscapeSqlText(appointmentResourceID) & "' "
                        If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Combines the resource filter with the overlap test on both tables: a row clashes when it
        ''' starts before endTime and its start plus duration in minutes passes startTime. Class
        ''' rows are checked only when includeClasses is True and no appointment clashed.
        ''' </summary>
        Public Function AppointmentsScheduledForResourceDateTime(ByVal agencyID As String, _
            ByVal clinicID As String, _
            ByVal appointmentDate As Date, _
            ByVal appointmentResourceID As String, _
            ByVal includeClasses As Boolean, _
            ByVal startTime As String, _
            ByVal endTime As String) As Boolean
            Try
                Dim sqlStr As String = _
                        "select count(*) from dbo.appointment   " & vbCrLf & _
                        " where servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " And agencyID = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and appointmentdate = '" & appointmentDate & "' " & vbCrLf & _
                        " and appointmentresourceid = '" & EscapeSqlText(appointmentResourceID) & "' " & vbCrLf & _
                        " and convert(int, appointmenttime) < convert(int,'" & EscapeSqlText(endTime) & "') " & vbCrLf & _
                        " and (convert(int, appointmenttime) / 100) * 60 + convert(int, appointmenttime) % 100 + convert(int, duration) >  (convert(int,'" & EscapeSqlText(startTime) & "') / 100) * 60 + convert(int,'" & EscapeSqlText(startTime) & "') % 100 "
                If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                    Return True
                Else
                    If includeClasses Then
                        sqlStr = _
                            " select count(*) " & vbCrLf & _
                            " from dbo.classschedule CS (nolock) " & vbCrLf & _
                            " inner join dbo.classenrollment CE (nolock) on CS.classscheduleid = CE.classscheduleid " & vbCrLf & _
                            " where CS.agencyid = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                            " and CS.servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                            " and CS.classdate = '" & appointmentDate & "' " & vbCrLf & _
                            " and CS.appointmentresourceid = '" & EscapeSqlText(appointmentResourceID) & "' " & vbCrLf & _
                            " and convert(int, CS.classtime) < convert(int,'" & EscapeSqlText(endTime) & "') " & vbCrLf & _
                            " and (convert(int, CS.classtime) / 100) * 60 + convert(int, CS.classtime) % 100 + convert(int, duration) >  (convert(int,'" & EscapeSqlText(startTime) & "') / 100) * 60 + convert(int,'" & EscapeSqlText(startTime) & "') % 100 "
                        If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' The appointment query here counts only appointments whose start lies in [startTime,
        ''' endTime) and ignores their duration. For example, with a request from 0900 to 1000, an
        ''' appointment at 0845 for 30 minutes is not counted, but one at 0900 is. The class query
        ''' still uses the full overlap test with class duration.
        ''' </summary>
        Public Function AppointmentsScheduledForResourceDateTimeDuration(ByVal agencyID As String, _
            ByVal clinicID As String, _
            ByVal appointmentDate As Date, _
            ByVal appointmentResourceID As String, _
            ByVal includeClasses As Boolean, _
            ByVal startTime As String, _
            ByVal endTime As String) As Boolean
            Try
                Dim sqlStr As String = _
                        "select count(*) from dbo.appointment  " & vbCrLf & _
                        " where servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                        " And agencyID = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                        " and appointmentdate = '" & appointmentDate & "' " & vbCrLf & _
                        " and appointmentresourceid = '" & EscapeSqlText(appointmentResourceID) & "' " & vbCrLf & _
                        " and convert(int, appointmenttime) >=  convert(int,'" & EscapeSqlText(startTime) & "') " & vbCrLf & _
                        " and convert(int, appointmenttime) < convert(int,'" & EscapeSqlText(endTime) & "')"
                If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                    Return True
                Else
                    If includeClasses Then
                        sqlStr = _
                            " select count(*) " & vbCrLf & _
                            " from dbo.classschedule CS  " & vbCrLf & _
                            " inner join dbo.classenrollment CE (nolock) on CS.classscheduleid = CE.classscheduleid " & vbCrLf & _
                            " where CS.agencyid = '" & EscapeSqlText(agencyID) & "' " & vbCrLf & _
                            " and CS.servicesiteid = '" & EscapeSqlText(clinicID) & "'  " & vbCrLf & _
                            " and CS.classdate = '" & appointmentDate & "' " & vbCrLf & _
                            " and CS.appointmentresourceid = '" & EscapeSqlText(appointmentResourceID) & "' " & vbCrLf & _
                            " and convert(int, CS.classtime) < convert(int,'" & EscapeSqlText(endTime) & "') " & vbCrLf & _
                            " and (convert(int, CS.classtime) / 100) * 60 + convert(int, CS.classtime) % 100 + convert(int, duration) >  (convert(int,'" & EscapeSqlText(startTime) & "') / 100) * 60 + convert(int,'" & EscapeSqlText(startTime) & "') % 100 "
                        If DBHelper.ExecuteScalar(sqlStr) > 0 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function

        ''' <summary>
        ''' Checks whether the participant with this statewicid already has an appointment that
        ''' overlaps the requested slot, at any agency or clinic, since only statewicid is filtered.
        ''' appointmenttime must be four-digit HHMM: "0930" adds 9 hours and 30 minutes, whereas
        ''' "930" would read as 93 hours.
        ''' </summary>
        Public Function IsAppointmentScheduledByStatewicid(statewicid As String,
                                                           appointmentDate As DateTime,
                                                           appointmenttime As String,
                                                           duration As Integer) As Boolean
            Try
                Dim apptDateTime = appointmentDate.AddHours(CDbl(Left(appointmenttime, 2))).AddMinutes(CDbl(Right(appointmenttime, 2)))
                ' stuff inserts a colon at position 3 so that APPOINTMENTDATE plus "09:30" forms
                ' the existing start. It counts a clash when the new start falls in [existing
                ' start, existing end), the new end falls in (existing start, existing end], or
                ' the existing start falls in [new start, new end). For example, with an existing
                ' appointment at 0900 for 30 minutes, a request at 0915 clashes, but one at 0930
                ' does not.
                Dim sqlStr As String =
                    "select count(*) from Appointment a where a.STATEWICID = '" & EscapeSqlText(statewicid) &
                    "' and ( ((a.APPOINTMENTDATE + stuff(a.APPOINTMENTTIME,3,0,':')) <= '" & apptDateTime &
                    "' and '" & apptDateTime &
                    "' < dateadd(mi,a.duration,(a.APPOINTMENTDATE + stuff(a.APPOINTMENTTIME,3,0,':')))) or ((a.APPOINTMENTDATE + stuff(a.APPOINTMENTTIME,3,0,':')) < '" & apptDateTime.AddMinutes(duration) &
                    "' and '" & apptDateTime.AddMinutes(duration) &
                    "' <= dateadd(mi,a.duration,(a.APPOINTMENTDATE + stuff(a.APPOINTMENTTIME,3,0,':')))) or ('" & apptDateTime &
                    "' <= (a.APPOINTMENTDATE + stuff(a.APPOINTMENTTIME,3,0,':')) and (a.APPOINTMENTDATE + stuff(a.APPOINTMENTTIME,3,0,':')) < '" & apptDateTime.AddMinutes(duration) &
                    "') );"

                ' This returns True exactly when the count is greater than zero.
                Return CBool(If((DBHelper.ExecuteScalar(sqlStr) > 0), True, False))

            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Finds every holiday row for the agency on the given date through HolidayMapping, then
        ''' deletes each one with a separate DBHelper.Delete call. When nothing matches, nothing is
        ''' deleted. No transaction is opened here, and the connection is closed afterwards only if
        ''' none is active.
        ''' </summary>
        Public Sub DeleteHolidays(ByVal AgencyID As String, ByVal HolidayDate As Date)

            Dim busCol As New Holidays
            Dim bus As Holiday
            Dim filters As New Filters

            Try
                ' Both filters are combined with And, so a row must match the agency and the exact
                ' date.
                filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyID), ComparerType.And)
                filters.Add(New Filter("HolidayDate", OperatorType.Equal, HolidayDate), ComparerType.And)
                DBHelper.Search(HolidayMapping.GetMappings, busCol, filters)

                For Each bus In busCol
                    DBHelper.Delete(bus)
                Next
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                busCol = Nothing
                If Not DBHelper.inTransaction Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try

        End Sub


        ''' <summary>
        ''' Runs the class enrollment report stored procedure with a 300-second timeout and returns
        ''' its DataSet. When pClassScheduleIds is Nothing or empty, the parameter is omitted
        ''' entirely rather than sent as empty. The select-column parameter is generated from
        ''' ClassEnrollmentReportListItem by DBUtil.GetXmlSelectColumns.
        ''' </summary>
        Public Function GetClassEnrollmentReportData(Optional ByVal pClassScheduleIds As String = Nothing) As System.Data.DataSet
            Dim dsReturn As System.Data.DataSet = Nothing
            Try
                Using command As New SqlClient.SqlCommand("[dbo].[uspReportGetClassEnrollmentData]")
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandTimeout = 300
                    If Not String.IsNullOrEmpty(pClassScheduleIds) Then
                        command.Parameters.Add("@pClassScheduleIds", SqlDbType.VarChar).Value = pClassScheduleIds
                    End If
                    command.Parameters.Add("@pReportSelectColumns", SqlDbType.VarChar).Value = Common.DBUtil.GetXmlSelectColumns(GetType(ClassEnrollmentReportListItem), Nothing, "", "")
                    ' When a transaction is active, the command is enlisted in it so it runs on
                    ' the same transaction as the caller's work. Both branches then execute on the
                    ' shared connection.
                    If DBHelper.inTransaction Then
                        command.Transaction = DBHelper.Transaction
                        dsReturn = Common.DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
                    Else
                        dsReturn = Common.DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
                    End If
                    If dsReturn IsNot Nothing Then
                        ' The DataSet and its first table are renamed after the report item types,
                        ' so consumers can find them by those type names.
                        dsReturn.DataSetName = GetType(ClassEnrollmentReportListItems).Name
                        If dsReturn.Tables.Count > 0 Then
                            dsReturn.Tables(0).TableName = GetType(ClassEnrollmentReportListItem).Name
                        End If
                        ' Date values in the result are passed through
                        ' modDataSet.ToUnspecifiedTime before the DataSet is returned.
                        modDataSet.ToUnspecifiedTime(dsReturn)
                    End If
                End Using
            Catch ex As Exception
                ' Any failure rolls back through DBUtil.Rollback, then rethrows with a bare Throw,
                ' which keeps the original stack trace.
                DBUtil.Rollback(DBHelper)
                Throw
            Finally
                ' Closing is delegated to WIC.Common.DBUtil.Close on every path, not to the
                ' inTransaction check used by the other methods.
                WIC.Common.DBUtil.Close(DBHelper)
            End Try
            Return dsReturn
        End Function

        ''' <summary>
        ''' Returns the highest sortorder among the agency's appointment resources. COALESCE turns
        ''' the NULL max of an agency with no resources into 0, and the scalar result is converted
        ''' to Integer.
        ''' </summary>
        Public Function GetMaxAppointmentResourceSortOrder(agencyid As String) As Integer
            Try
                Dim itemCount As Integer = 0
                itemCount = DBHelper.ExecuteScalar("select coalesce(max(sortorder),0) from appointmentresource where agencyid='" & EscapeSqlText(agencyid) & "'")
                Return itemCount
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Doubles every single quote so the value can sit inside a quoted SQL literal. For
        ''' example, O'Neil becomes O''Neil. A Nothing input returns Nothing, which VB's &amp;
        ''' operator treats as an empty string, so the SQL literal becomes ''.
        ''' </summary>
        Private Shared Function EscapeSqlText(ByVal value As String) As String
            If value Is Nothing Then
                Return Nothing
            End If
            Return value.Replace("'", "''")
        End Function

    End Class

End Namespace
