' Supplies appointment reports, a bulk decrement of the appointment resource counter, and private
' helpers that compare time ranges, copy field values and clear one day's class, resource and
' business-hour records. Reports either build SQL text and turn a DataSet into list items, or
' build And-joined equality Filters and let DBHelper.Search fill a typed collection through a
' mapping. All database work goes through the shared DBHelper. Each Finally block closes the
' connection only when no transaction is active, so a caller that opened a transaction can chain
' several of these methods on one connection. DecrementResourceColumn opens and commits its own
' transaction only when none exists. BuildApptQueryPart1 returns only the select list and joins,
' and callers append their own conditions.
Option Explicit On
Imports System.Text
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Web.UI.WebControls
Imports System.Data.SqlTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Data
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Calendar.Mapping
Imports WIC.MailMerge

Namespace WIC.Calendar

    Partial Public Class CalendarManager
        Inherits BusinessManagerBase

#Region " Reports"

        ''' <summary>
        '''  Retrieves Initial Certification Appointments
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <param name="startDate"></param>
        ''' <param name="endDate"></param>
        ''' <param name="wicCategories"></param>
        ''' <param name="clinicId"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function GetInitialCertifications(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategories As String, ByVal ClinicId As String) As MissedAppointmentListItems
            ' Each matching appointment row becomes one MissedAppointmentListItem; a null column
            ' leaves that property at its default.
            Dim missedAppointmentList As New MissedAppointmentListItems()
            Dim missedAppointment As MissedAppointmentListItem
            Dim strSQL As String = ""
            Try
                Dim strStartDate As String = ""
                Dim strEndDate As String = ""
                ' Dates become eight-character yyyyMMdd text, the same layout as CONVERT style
                ' 112, so the text BETWEEN below orders the same way the dates do: year Y, month
                ' 3, day 5 gives Y0305.
                strStartDate = startDate.ToString("yyyy") + startDate.ToString("MM") + startDate.ToString("dd")
                strEndDate = endDate.ToString("yyyy") + endDate.ToString("MM") + endDate.ToString("dd")

                ' Wrapping both lists in commas lets the LIKE '%,' + value + ',%' tests match
                ' whole entries only: "AB,C" becomes ",AB,C,", which holds ",AB," but not ",A,".
                ' An empty list becomes ",,", which matches only an empty value, and a null column
                ' value makes the LIKE unknown, so that row drops out.
                wicCategories = "," + wicCategories + ","
                ClinicId = "," + ClinicId + ","

                strSQL &= "SELECT	A.AgencyId,  " & vbCrLf
                strSQL &= "         AG.Name AS AgencyName, " & vbCrLf
                strSQL &= " 		A.ServiceSiteId AS ClinicId, " & vbCrLf
                strSQL &= " 		SS.ServiceSiteName,  " & vbCrLf
                strSQL &= " 		A.StateWicId, " & vbCrLf
                ' Builds "First M. Last" when a middle initial exists and "First Last" otherwise;
                ' null first or last names become empty text.
                strSQL &= " 		[MemberName] = " & _
                                            "Case " & _
                                                 "  When M.MIDDLEINITIAL is Null Then isnull(M.FIRSTNAME,'') + ' ' + RTRIM(isnull(M.LASTNAME,''))  " & vbCrLf & _
                                                 "                               Else isnull(M.FIRSTNAME,'') + ' ' + RTRIM(M.MIDDLEINITIAL) + '. ' + RTRIM(isnull(M.LASTNAME,''))" & vbCrLf & _
                                            "                      End," & vbCrLf
                strSQL &= "		M.WicStatus, " & vbCrLf
                strSQL &= "		A.CreateDTTM AS RequestedDate," & vbCrLf
                strSQL &= "		A.AppointmentDate AS ScheduleDate," & vbCrLf
                ' DATEDIFF with DAY counts the day boundaries crossed, so a request made late on
                ' one day for the next morning still counts as 1.
                strSQL &= "		DATEDIFF(DAY,A.CreateDTTM,A.AppointmentDate) as Days, " & vbCrLf
                strSQL &= "		M.PRESCREENINGCOMMENTS AS PrescreeningComments," & vbCrLf
                strSQL &= "		A.Comments AS AppointmentComments, " & vbCrLf
                strSQL &= "		A.FOLLOWUPCOMMENT AS FollowupComments," & vbCrLf
                strSQL &= "		A.FOLLOWUPDATE AS Followupdate, " & vbCrLf
                strSQL &= "		A.AppointmentKept AS AppointmentKept," & vbCrLf
                strSQL &= "		H.Telephone1,  " & vbCrLf
                ' Assumes a four-digit 24-hour HHmm value and turns it into 12-hour text. Hour 12
                ' stays 12, hours 13 to 21 lose 12 and are zero-padded, and hours 22 and 23 become
                ' 10 and 11, all with PM. Lower hours keep their two digits with AM: 0930 gives
                ' "09:30 AM", 1415 gives "02:15 PM", 1230 gives "12:30 PM" and 0015 gives "00:15
                ' AM".
                strSQL &= "		APPOINTMENTTIME= CASE WHEN LEFT(A.APPOINTMENTTIME,2)>11 THEN CASE WHEN CONVERT(INTEGER,LEFT(A.APPOINTMENTTIME,2))=12 THEN '12' WHEN CAST(CONVERT(VARCHAR,CONVERT(INTEGER,LEFT(A.APPOINTMENTTIME,2))-12) AS INTEGER) <10 THEN '0'+ CONVERT(VARCHAR,CONVERT(INTEGER,LEFT(A.APPOINTMENTTIME,2))-12) ELSE   CONVERT(VARCHAR,CONVERT(INTEGER,LEFT(A.APPOINTMENTTIME,2))-12) END + ':'+RIGHT(A.APPOINTMENTTIME,2)+' PM' " & _
                                                "			 ELSE LEFT(A.APPOINTMENTTIME,2)+':'+RIGHT(A.APPOINTMENTTIME,2)+ ' AM' END " & vbCrLf
                ' Inner joins drop any appointment that lacks a matching type, member, agency,
                ' site or household row. The type and site joins also require the same agency as
                ' the appointment.
                strSQL &= " " & _
                        " From  Appointment A " & vbCrLf & _
                        "        Inner Join AppointmentType AT ON A.AppointmentTypeID=AT.AppointmentTypeID" & vbCrLf & _
                        "                                      AND AT.AGENCYID =A.AGENCYID " & vbCrLf & _
                        "        Inner Join Member M ON A.StateWicId=M.StateWicId " & vbCrLf & _
                        "        Inner Join Agency AG ON A.AgencyId=AG.AgencyId" & vbCrLf & _
                        "        Inner Join ServiceSite SS ON A.ServiceSiteId=SS.ServiceSiteId " & vbCrLf & _
                        "                                  AND A.AgencyId=SS.AgencyId " & vbCrLf & _
                        "        Inner Join Household H ON M.HouseholdID=H.HouseholdID  " & vbCrLf
                ' Only appointments whose type short description is exactly 'INIT CERT' are
                ' reported, and only for the one agency given.
                strSQL &= " Where  AT.SHORTDESCRIPTION ='INIT CERT'" & vbCrLf
                ' Each single quote in the caller's value is doubled so that it stays inside the
                ' SQL string literal.
                strSQL &= " AND    A.AGENCYID ='" + Replace(agencyId, "'", "''") + "'" & vbCrLf
                strSQL &= " AND '" + Replace(wicCategories, "'", "''") + "' like '%,' + M.WicStatus + ',%' " & vbCrLf
                strSQL &= " AND '" + Replace(ClinicId, "'", "''") + "' like '%,' + A.ServiceSiteId + ',%' " & vbCrLf
                ' Both sides are compared as yyyyMMdd text, so the time of day is ignored and
                ' BETWEEN includes appointments anywhere on startDate and endDate.
                strSQL &= "AND (CONVERT(CHAR(8), A.AppointmentDate , 112) Between '" + strStartDate + "' AND '" + strEndDate + "')" + vbCrLf
                ' Only the first table of the result is read.
                Dim ds As DataSet = DBHelper.ExecuteDataSet(strSQL)
                Dim table As DataTable = ds.Tables(0)
                Dim row As DataRow
                For Each row In table.Rows
                    missedAppointment = New MissedAppointmentListItem
                    With missedAppointment
                        If row("AgencyId") IsNot DBNull.Value Then .AgencyId = CStr(row("AgencyId"))
                        If row("AgencyName") IsNot DBNull.Value Then .AgencyName = CStr(row("AgencyName"))

                        If row("ClinicId") IsNot DBNull.Value Then .ClinicId = CStr(row("ClinicId"))
                        If row("ServiceSiteName") IsNot DBNull.Value Then .ClinicName = CStr(row("ServiceSiteName"))
                        If row("StateWicId") IsNot DBNull.Value Then .StateWicId = CStr(row("StateWicId"))

                        If row("MemberName") IsNot DBNull.Value Then .MemberName = CStr(row("MemberName"))
                        If row("WicStatus") IsNot DBNull.Value Then .WicStatusCode = CStr(row("WicStatus"))
                        If row("RequestedDate") IsNot DBNull.Value Then .RequestedDate = CDate(row("RequestedDate"))
                        If row("ScheduleDate") IsNot DBNull.Value Then .ScheduleDate = CDate(row("ScheduleDate"))
                        If row("Followupdate") IsNot DBNull.Value Then .FollowupDate = CDate(row("Followupdate"))
                        If row("Days") IsNot DBNull.Value Then .Days = CInt(row("Days"))

                        If row("PrescreeningComments") IsNot DBNull.Value Then .PrescreeningComments = CStr(row("PrescreeningComments"))
                        If row("AppointmentComments") IsNot DBNull.Value Then .AppointmentComments = CStr(row("AppointmentComments"))
                        If row("FollowupComments") IsNot DBNull.Value Then .FollowupComments = CStr(row("FollowupComments"))

                        If row("AppointmentKept") IsNot DBNull.Value Then
                            ' Only "Y" sets IsAppointmentKept to True. Any other non-null value
                            ' sets False, and a null leaves the default.
                            If row("AppointmentKept") = "Y" Then
                                .IsAppointmentKept = True
                            Else
                                .IsAppointmentKept = False
                            End If
                        End If

                        If row("APPOINTMENTTIME") IsNot DBNull.Value Then .APPOINTMENTTIME = CStr(row("APPOINTMENTTIME"))
                        If row("Telephone1") IsNot DBNull.Value Then .TelePhone1 = CStr(row("Telephone1"))


                    End With
                    missedAppointmentList.Add(missedAppointment)
                Next
                Return missedAppointmentList
            Catch ex As Exception
                ' Throw with no operand rethrows the same exception with its stack trace intact.
                Throw
            Finally
                ' Closing only outside a transaction leaves the connection open for a caller that
                ' is still in one.
                If (Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Fills a GroupClassRosterListItems through GroupClassRosterListItemMapping with rows
        ''' whose agency, clinic and class date all equal the arguments, and returns it even when it
        ''' is empty.
        ''' </summary>
        Function GetGroupClassRosterList(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date) As GroupClassRosterListItems

            Dim groupClassRosterList As New GroupClassRosterListItems()
            Dim filters As New Filters
            Try
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])
                filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.[And])
                filters.Add(New Filter("ClassDate", OperatorType.Equal, classDate), ComparerType.[And])

                DBHelper.Search(GroupClassRosterListItemMapping.GetMappings, groupClassRosterList, filters)

                Return groupClassRosterList
            Catch ex As Exception
                Throw ex
            Finally
                If (Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

#End Region

#Region " Decrement Resource Column "

        '''<summary>
        ''' Apply changes to db
        ''' </summary>
        Public Sub DecrementResourceColumn(appointmentIds As String)
            ' Every id is checked before any database work. A null list becomes "", which splits
            ' into one empty entry and so fails. Empty entries, as in "1,,2", also throw
            ' ArgumentException. NumberStyles.Integer allows surrounding spaces and a sign, and
            ' each entry is rewritten in invariant form, so " 12, 7" becomes "12,7" and only
            ' digits, signs and commas reach the SQL.
            Dim sSQL As String
            Dim ownsTransaction As Boolean = False
            Dim idParts As String() = If(appointmentIds, String.Empty).Split(","c)
            For i As Integer = 0 To idParts.Length - 1
                Dim idValue As Decimal
                If Not Decimal.TryParse(idParts(i).Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, idValue) Then
                    Throw New ArgumentException("Invalid appointment id list.", "appointmentIds")
                End If
                idParts(i) = idValue.ToString(CultureInfo.InvariantCulture)
            Next
            Try

                ' The whole list goes into one UPDATE through the placeholder. A duplicate id such
                ' as "5,5" still lowers that row only once, because IN matches each row once.
                sSQL = "UPDATE APPOINTMENT SET RESOURCECOLUMN = RESOURCECOLUMN -1 WHERE APPOINTMENTID IN(<APPIDS>)"
                sSQL = sSQL.Replace("<APPIDS>", String.Join(",", idParts))
                ' When the caller already has a transaction, the update joins it and neither
                ' commits nor rolls back, so the outer caller decides. ownsTransaction records
                ' whether this method must finish the transaction it began.
                If (DBHelper.Transaction Is Nothing) Then
                    DBHelper.BeginTrans()
                    ownsTransaction = True
                End If
                DBHelper.ExecuteNonQuery(sSQL)
                If ownsTransaction Then DBHelper.CommitTrans()

            Catch ex As Exception
                ' Any failure in the update rolls back a transaction started here, and the
                ' exception is then rethrown to the caller.
                If ownsTransaction Then DBHelper.RollbackTrans()
                ' Throw ex passes the failure on after any rollback.
                Throw ex
            Finally
                ' The connection stays open while a caller's transaction is still active.
                If (Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Sub


#End Region

#Region "Helper Methods"

        ''' <summary>
        ''' Both ranges pass through Utilities.ConvertStringToTime and CDate. The method throws when
        ''' either range starts after it ends, and otherwise reports a conflict unless one range
        ''' ends at or before the other begins. Touching ranges do not conflict: 9:00-10:00 against
        ''' 10:00-11:00 gives False, while 9:00-10:00 against 9:30-10:30 gives True.
        ''' </summary>
        Private Function ConflictingHours(ByVal BlueStartTime As String, ByVal BlueEndTime As String,
                                          ByVal RedStartTime As String, ByVal RedEndTime As String) As Boolean
            'http://stackoverflow.com/questions/12690017/detect-conflict-in-time-range

            'Here's BlueStartTime = sdate; BlueEndTime = edate; RedStartTime = sDate1; RedEndTime = edate1;
            'They assume there isn't an error in the data; that there isn't a start time AFTER its end time.
            'So, conflict occurs when any of these conditions are true:

            'sDate < sDate1 && sDate1 < edate
            'sDate < edate1 && edate1 < edate
            'sDate1 < sDate && sDate < edate1
            'sDate1 < edate && edate < edate1
            Dim BlueStartDate As Date
            Dim BlueEndDate As Date
            Dim RedStartDate As Date
            Dim RedEndDate As Date
            Dim bHasConflict As Boolean = True
            BlueStartDate = CDate(Utilities.ConvertStringToTime(BlueStartTime))
            BlueEndDate = CDate(Utilities.ConvertStringToTime(BlueEndTime))

            RedStartDate = CDate(Utilities.ConvertStringToTime(RedStartTime))
            RedEndDate = CDate(Utilities.ConvertStringToTime(RedEndTime))

            ' A start equal to its end is allowed. Such a zero-length range conflicts only when it
            ' falls strictly inside the other range.
            If BlueStartDate > BlueEndDate Or RedStartDate > RedEndDate Then Throw New Exception("A start time is AFTER it's corresponding end time.")
            'no error occured if both of these conditions are true:
            If BlueEndDate <= RedStartDate Or BlueStartDate >= RedEndDate Then
                bHasConflict = False
            End If
            Return bHasConflict
        End Function

        ''' <summary>
        ''' Returns True only when the new range lies within the business range, with both ends
        ''' inclusive. New 9:00-10:00 inside business 8:00-10:00 is True, and new 9:00-10:30 is
        ''' False.
        ''' </summary>
        Private Function IsHourInRange(ByVal NewStartTime As String, ByVal NewEndTime As String, ByVal BusinessStartTime As String, ByVal BusinessEndTime As String) As Boolean

            ' Dates in the DB are stored as Military times not Regular time
            NewEndTime = NewEndTime.PadLeft(4, "0"c)

            ' Only the new times are left-padded to four characters, so "900" becomes "0900"
            ' before conversion; the business times are used as passed.
            NewStartTime = NewStartTime.PadLeft(4, "0"c)

            ' Initialize the DateTime Variables
            Dim BusinessStartDate As Date
            Dim BusinessEndDate As Date
            Dim NewStartDate As Date
            Dim NewEndDate As Date

            ' Set the Value of Dates
            NewStartDate = CDate(Utilities.ConvertStringToTime(NewStartTime))
            NewEndDate = CDate(Utilities.ConvertStringToTime(NewEndTime))

            BusinessStartDate = CDate(Utilities.ConvertStringToTime(BusinessStartTime))
            BusinessEndDate = CDate(Utilities.ConvertStringToTime(BusinessEndTime))

            ' Initially Set the Varibale to False
            Dim bIsHourInRange As Boolean = False

            If BusinessStartDate <= NewStartDate And BusinessEndDate >= NewEndDate Then
                bIsHourInRange = True
            End If

            Return bIsHourInRange

        End Function

        ''' <summary>
        ''' The loop count comes from OldBO.FieldMappings, but the values come from
        ''' OldBO.FieldValues by the same index, so FieldValues must hold at least that many
        ''' entries. Each field's OriginalValue, not its current value, is set on NewBO under the
        ''' same property name.
        ''' </summary>
        Private Sub CopyValues(ByVal NewBO As BusinessObject, ByVal OldBO As BusinessObject)
            Dim TotalNumberOfFields As Integer = OldBO.FieldMappings.Count
            Dim i As Integer
            Dim fv As FieldValue
            For i = 0 To TotalNumberOfFields - 1
                fv = OldBO.FieldValues.Item(i)
                NewBO.SetValue(fv.PropertyName, fv.OriginalValue)
            Next
        End Sub


        ''' <summary>
        ''' The resource key is LogId plus 20001, so LogId 5 looks up key 20006.
        ''' </summary>
        Private Function GetLog(ByVal LogId As Decimal) As String
            Dim oResourceManager As WIC.Common.ResourceManager = New ResourceManager
            Return oResourceManager.GetString(LogId + 20001)
        End Function

        ''' <summary>
        ''' Call This Method to Remove ClassSchedule
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <param name="clinicId"></param>
        ''' <param name="classDate"></param>
        ''' <remarks></remarks>

        Private Sub ClearClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date)
            ' Finds every class schedule for the agency, clinic and date. For each one it loads
            ' and deletes that schedule's enrollments, then deletes the schedule itself through
            ' DeleteClassSchedule, so enrollments are always removed before their schedule.
            Dim filters As New Filters
            Dim classSchedules As New ClassSchedules
            Dim classSchedule As ClassSchedule
            Dim classEnrollments As New ClassEnrollments
            Dim classEnrollment As ClassEnrollment
            Try
                'Set Filters
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])
                filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.[And])
                filters.Add(New Filter("ClassDate", OperatorType.Equal, classDate), ComparerType.[And])
                DBHelper.Search(ClassScheduleMapping.GetMappings(), classSchedules, filters)

                For Each classSchedule In classSchedules
                    'Set Filters
                    filters = New Filters
                    filters.Add(New Filter("ClassScheduleId", OperatorType.Equal, classSchedule.ClassScheduleId), ComparerType.[And])
                    DBHelper.Search(ClassEnrollmentMapping.GetMappings(), classEnrollments, filters)
                    For Each classEnrollment In classEnrollments
                        DBHelper.Delete(classEnrollment)
                    Next
                    DeleteClassSchedule(classSchedule)

                Next


            Catch ex As Exception
                Throw ex
            Finally
                ' Clearing the locals happens before the connection check and has no effect on the
                ' records already deleted.
                filters = Nothing
                classEnrollments = Nothing
                classSchedules = Nothing
                If (Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Clear The ResourceSchedules
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <param name="clinicId"></param>
        ''' <param name="availabilityDate"></param>
        ''' <remarks></remarks>
        Private Sub RemoveResourceSchedule(ByVal agencyId As String, ByVal clinicId As String, ByVal availabilityDate As Date)
            ' Deletes, through DeleteResourceSchedule, every resource schedule whose agency,
            ' clinic and availability date equal the arguments. No match means nothing is deleted.
            Dim resourceSchedules As New ResourceSchedules
            Dim resourceSchedule As ResourceSchedule
            Dim filters As New Filters

            Try
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])
                filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.[And])
                filters.Add(New Filter("AvailabilityDate", OperatorType.Equal, availabilityDate), ComparerType.[And])
                DBHelper.Search(ResourceScheduleMapping.GetMappings(), resourceSchedules, filters)

                For Each resourceSchedule In resourceSchedules
                    DeleteResourceSchedule(resourceSchedule)
                Next
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If (Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Clear BusinessHours
        ''' </summary>
        ''' <param name="agencyId"></param>
        ''' <param name="clinicId"></param>
        ''' <param name="businessDate"></param>
        ''' <remarks></remarks>
        Private Sub RemoveBusinessHour(ByVal agencyId As String, ByVal clinicId As String, ByVal businessDate As Date)
            ' Deletes, through DeleteBusinessHour, every business hour whose agency, clinic and
            ' business date equal the arguments. No match means nothing is deleted.
            Dim businesshours As New BusinessHours
            Dim businesshour As BusinessHour
            Dim filters As New Filters

            Try
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])
                filters.Add(New Filter("ClinicId", OperatorType.Equal, clinicId), ComparerType.[And])
                filters.Add(New Filter("BusinessDate", OperatorType.Equal, businessDate), ComparerType.[And])
                DBHelper.Search(BusinessHourMapping.GetMappings(), businesshours, filters)

                For Each businesshour In businesshours
                    DeleteBusinessHour(businesshour)
                Next
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing

                If (Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Sub


        ''' <summary>
        ''' Compares integer times and returns True at the first existing period that overlaps the
        ''' new start and end, or False for an empty collection. All bounds are inclusive, so
        ''' touching periods conflict: an existing 800-900 against a new 900-1000 is True.
        ''' ConflictingHours treats that same case as no conflict.
        ''' </summary>
        Function IsBusinessHoursConflicting(ByVal businessHoursForDay As BusinessHours, ByVal startTime As Integer, ByVal endTime As Integer) As Boolean
            Dim startTimeInRange As Integer
            Dim endTimeInRange As Integer
            Dim isBusinessHourConflicting As Boolean = False
            Dim bh As BusinessHour
            For Each bh In businessHoursForDay
                'ConfictingTime = (StartTimeA < EndTimeB) and (EndTimeA > StartTimeB)
                'A             |--------|
                'B      |--------|

                'Check to see if The  Start Time For Any other Open Time Period is Less Than New Start Time And Is Greater then New End Time
                If (bh.StartTimeAsInt < startTime OrElse bh.StartTimeAsInt > endTime) Then
                    ' An existing start at or between the new start and end puts that start inside
                    ' the new period.
                    startTimeInRange = 0
                Else
                    startTimeInRange = 1
                End If

                'Check to see if The  End Time For Any other Open Time Period is Less Than New Start Time And Is Greater then New End Time
                If (bh.EndTimeAsInt < startTime OrElse bh.EndTimeAsInt > endTime) Then
                    ' The same inclusive test is applied to the existing period's end time.
                    endTimeInRange = 0
                Else
                    endTimeInRange = 1
                End If

                ' OR' both Results with an enclosing period check. If true then There's A Conflicting Time Period.
                If startTimeInRange = 1 OrElse endTimeInRange = 1 OrElse (bh.StartTimeAsInt <= startTime AndAlso bh.EndTimeAsInt >= endTime) Then
                    ' The third test catches an existing period that encloses the new one, such as
                    ' 800-1200 against 900-1000, where neither existing edge falls inside the new
                    ' range.
                    isBusinessHourConflicting = True
                    Exit For
                End If
            Next

            Return isBusinessHourConflicting
        End Function


        ''' <summary>
        ''' Returns the select list plus FROM and JOINs with no WHERE clause, and it ends after the
        ''' join conditions so that callers can append filters. Every row carries the constant TYPE
        ''' 'APT'.
        ''' </summary>
        Private Function BuildApptQueryPart1() As String
            Dim sbSQL As New StringBuilder
            sbSQL.Append("SELECT  A.AgencyId                  AS AgencyId,               " & vbCrLf)
            sbSQL.Append("        A.AppointmentID             AS Id,                     " & vbCrLf)
            sbSQL.Append("        A.AppointmentDate           AS ScheduleDate,           " & vbCrLf)
            sbSQL.Append("        A.AppointmentTime           AS ScheduleTime,           " & vbCrLf)
            sbSQL.Append("        CASE                                                   " & vbCrLf)
            ' The reminder date is the appointment date minus the type's reminder interval in
            ' days, so an interval of 3 gives three days earlier. When the interval is null it
            ' falls back to seven days earlier.
            sbSQL.Append("            WHEN AT.AppointmentReminderInterval IS NOT NULL    " & vbCrLf)
            sbSQL.Append("            THEN DATEADD(DAY,AT.AppointmentReminderInterval * -1,A.AppointmentDate)" & vbCrLf)
            sbSQL.Append("            ELSE DATEADD(DAY,-7,A.AppointmentDate)             " & vbCrLf)
            sbSQL.Append("        END                         AS AppointmentReminderDate," & vbCrLf)
            sbSQL.Append("        A.AppointmentTypeId         AS TypeId,                 " & vbCrLf)
            sbSQL.Append("        AT.DESCRIPTION              AS TypeDescription,        " & vbCrLf)
            sbSQL.Append("        A.Duration,                                            " & vbCrLf)
            sbSQL.Append("        A.AppointmentResourceId,                               " & vbCrLf)
            sbSQL.Append("        AR.Name                     AS ResourceName,           " & vbCrLf)
            sbSQL.Append("        A.HouseholdId,                                         " & vbCrLf)
            ' Household phone, comment and authorized-representative names come back as empty text
            ' instead of null.
            sbSQL.Append("            ISNULL(H.Telephone1,           '')     AS Telephone,                                               " & vbCrLf)
            sbSQL.Append("            ISNULL(H.Comment1,             '')     AS Comment,                                                " & vbCrLf)
            sbSQL.Append("            ISNULL(H.AuthRepFirstName,     '')     AS AuthRepFirstName,                                        " & vbCrLf)
            sbSQL.Append("            ISNULL(H.AuthRepMiddleinitial, '')     AS AuthRepMiddleName,                                       " & vbCrLf)
            sbSQL.Append("            ISNULL(H.AuthRepLastName,      '')     AS AuthRepLastName,                                         " & vbCrLf)
            sbSQL.Append("        A.StateWicId,                                          " & vbCrLf)
            sbSQL.Append("        A.ServiceSiteId             AS ClinicId,               " & vbCrLf)
            sbSQL.Append("        SS.ServiceSiteName          AS ClinicName,             " & vbCrLf)
            sbSQL.Append("        SS.EmailAddress             AS ClinicEmail,            " & vbCrLf)
            sbSQL.Append("        SS.ADDRESS                  AS ClinicAddress,          " & vbCrLf)
            sbSQL.Append("        SS.CITY                     AS ClinicCity,             " & vbCrLf)
            sbSQL.Append("        SS.STATECD                  AS ClinicState,            " & vbCrLf)
            sbSQL.Append("        SS.ZIPCODE                  AS ClinicZip,              " & vbCrLf)
            sbSQL.Append("        SS.TELEPHONE                AS ClinicPhone,            " & vbCrLf)
            sbSQL.Append("        CASE                                                   " & vbCrLf)
            sbSQL.Append("            WHEN M.MIDDLEINITIAL IS NULL                       " & vbCrLf)
            ' MemberName is "Last First" or "Last First M" with no punctuation, while
            ' FormattedMemberName below is "Last, First" or "Last, First M.".
            sbSQL.Append("            THEN RTRIM(ISNULL(M.LASTNAME,'')) + ' ' + ISNULL(M.FIRSTNAME,'')                               " & vbCrLf)
            sbSQL.Append("            ELSE RTRIM(ISNULL(M.LASTNAME,'')) + ' ' + ISNULL(M.FIRSTNAME,'') + ' ' + RTRIM(M.MIDDLEINITIAL)" & vbCrLf)
            sbSQL.Append("        END                         AS MemberName,             " & vbCrLf)
            sbSQL.Append("        CASE                                                   " & vbCrLf)
            sbSQL.Append("            WHEN M.MIDDLEINITIAL IS NULL                       " & vbCrLf)
            sbSQL.Append("            THEN RTRIM(ISNULL(M.LASTNAME,'')) + ', ' + ISNULL(M.FIRSTNAME,'')                               " & vbCrLf)
            sbSQL.Append("            ELSE RTRIM(ISNULL(M.LASTNAME,'')) + ', ' + ISNULL(M.FIRSTNAME,'') + ' ' + RTRIM(M.MIDDLEINITIAL) + '.'" & vbCrLf)
            sbSQL.Append("        END                         AS FormattedMemberName,             " & vbCrLf)
            sbSQL.Append("        M.DateOfBirth,                                         " & vbCrLf)
            sbSQL.Append("        M.HighRisk,                                            " & vbCrLf)
            sbSQL.Append("        M.WicStatus                 AS WicStatusCode,          " & vbCrLf)
            sbSQL.Append("        WS.DESCRIPTION              AS WicStatus,              " & vbCrLf)
            ' GroupTopic is always empty for appointment rows, so these rows can share a column
            ' layout with other result types.
            sbSQL.Append("        ''                          AS GroupTopic,             " & vbCrLf)
            sbSQL.Append("        H.LANGUAGEPREFERENCE        AS LanguagePreferred,      " & vbCrLf)
            sbSQL.Append("        Coalesce(RD.DESCRIPTION,'')                 AS LANGUAGE,               " & vbCrLf)
            sbSQL.Append("        A.Confirmed                 AS Confirmed,              " & vbCrLf)
            sbSQL.Append("        A.ConfirmedDate             AS ConfirmedDate,          " & vbCrLf)
            sbSQL.Append("        A.ConfirmedComment          AS ConfirmedComment,       " & vbCrLf)
            sbSQL.Append("        A.CreateDTTM                AS CreateDate,             " & vbCrLf)
            sbSQL.Append("        M.PRESCREENINGCOMMENTS      AS PrescreeningComments,   " & vbCrLf)
            sbSQL.Append("        APPOINTMENTKEPT             AS ScheduleKept,           " & vbCrLf)
            sbSQL.Append("        FOLLOWUPDATE,                                          " & vbCrLf)
            sbSQL.Append("        FOLLOWUPCOMMENT             AS Followupcomments,       " & vbCrLf)
            sbSQL.Append("        Comments                    AS AppointmentComments,    " & vbCrLf)
            sbSQL.Append("        A.MISSEDNOTICEPRODUCED      AS MissedAppointmentNotice," & vbCrLf)
            sbSQL.Append("        A.QUEUEDNOTICE,                                        " & vbCrLf)
            sbSQL.Append("        A.APPOINTMENTKEPT,                                     " & vbCrLf)
            sbSQL.Append("        A.MISSEDNOTICEPRODUCED,                                " & vbCrLf)
            sbSQL.Append("        A.ResourceColumn,                                      " & vbCrLf)
            sbSQL.Append("        M.MIDDLEINITIAL,                                       " & vbCrLf)
            sbSQL.Append("        M.LASTNAME,                                            " & vbCrLf)
            sbSQL.Append("        M.FIRSTNAME,                                           " & vbCrLf)
            sbSQL.Append("        H.MAILADDRESS               AS MemberAddress,          " & vbCrLf)
            sbSQL.Append("        H.MAILCITY                  AS MemberCity,             " & vbCrLf)
            sbSQL.Append("        H.MAILSTATE                 AS MemberState,            " & vbCrLf)
            sbSQL.Append("        H.MAILZIP                   AS MemberZip,              " & vbCrLf)
            sbSQL.Append("        H.EMAILADDRESS              AS MemberEmail,            " & vbCrLf)
            sbSQL.Append("        'APT'                       AS TYPE                    " & vbCrLf)
            ' NOLOCK reads without taking shared locks, so rows being changed by another open
            ' transaction may be read before they commit.
            sbSQL.Append("FROM    Appointment         A  (nolock)                        " & vbCrLf)
            ' Unlike the initial-certification report, the appointment type is joined on id alone,
            ' not on agency. The inner joins drop appointments lacking a resource, member, status,
            ' site or household row.
            sbSQL.Append("JOIN    AppointmentType     AT (nolock) ON  A.AppointmentTypeID     = AT.AppointmentTypeID     " & vbCrLf)
            sbSQL.Append("JOIN    AppointmentResource AR (nolock) ON  A.AppointmentResourceId = AR.AppointmentResourceId " & vbCrLf)
            sbSQL.Append("JOIN    Member              M  (nolock) ON  A.StateWicId            = M.StateWicId             " & vbCrLf)
            sbSQL.Append("JOIN    WicStatus           WS (nolock) ON  M.WicStatus             = WS.WicStatus             " & vbCrLf)
            sbSQL.Append("JOIN    ServiceSite         SS (nolock) ON  A.ServiceSiteId         = SS.ServiceSiteId         " & vbCrLf)
            sbSQL.Append("                                        AND A.AgencyId              = SS.AgencyId              " & vbCrLf)
            sbSQL.Append("JOIN    Household           H  (nolock) ON  M.HouseholdID           = H.HouseholdID            " & vbCrLf)
            ' The left join keeps appointments whose household language has no LANGUAGE dictionary
            ' entry, and Coalesce then returns '' for LANGUAGE.
            sbSQL.Append("Left JOIN        ReferenceDictionary     RD (nolock) ON  RD.ExternalId            = H.LANGUAGE1                     " & vbCrLf)
            sbSQL.Append("                                                AND RD.Category              = 'LANGUAGE'                      " & vbCrLf)
            Return sbSQL.ToString
        End Function

#End Region

    End Class

End Namespace
