' Reads the appointment lists used by the calendar screens: missed appointments for one household
' and date, a participant's scheduled appointments, no-shows and class attendance over a date
' range, and upcoming and high-risk upcoming appointments per clinic. Three of the methods build a
' Filters tree and let DBHelper.Search fill a typed collection through a mapping. The others build
' SQL text by hand and either read the rows of a DataSet column by column or pass the text to
' PopulateParticipantScheduleListItemBOC. All of them share the DBHelper connection, and each
' closes it in its Finally block unless DBHelper reports an open transaction. No call order is
' needed between the methods, because each builds its own query and returns a new collection.
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar.Mapping
Imports WIC.Common
Imports WIC.Security

Namespace WIC.Calendar

    Partial Public Class CalendarManager
        Inherits BusinessManagerBase


#Region "Get Missed Appointments"
        ''' <summary>
        ''' Returns the household's appointments for appointmentDate, ready for display. The date
        ''' arrives as a String and goes unchanged into the equality filter, so nothing is parsed
        ''' here. The value is compared as the database compares it. The search fills
        ''' missedAppointments, and then each item's zip is rewritten before the collection is
        ''' returned.
        ''' </summary>
        Public Function GetMissedAppointments(ByVal appointmentDate As String, ByVal householdID As String, ByVal includeClasses As Boolean) As AppointmentListItems

            Dim appointmentListItem As AppointmentListItem
            ' Created up front and handed to DBHelper.Search to be filled. This variable is what
            ' the method returns.
            Dim missedAppointments As New AppointmentListItems
            Dim filtersToProcess As New Filters

            Try

                ' Both filters are equality matches, so only rows for this one household on
                ' exactly this appointmentDate come back.
                filtersToProcess.Add(New Filter("HouseholdID", OperatorType.Equal, householdID), ComparerType.And_)
                filtersToProcess.Add(New Filter("AppointmentDate", OperatorType.Equal, appointmentDate), ComparerType.And_)

                ' Group Nutrition rows are excluded unless includeClasses is True.
                If includeClasses = False Then
                    filtersToProcess.Add(New Filter("AppointmentType", OperatorType.NotEqual, "Group Nutrition"), ComparerType.And_)
                End If

                ' DBHelper.Search evaluates the filters against the mapping returned by
                ' MissedappointmentsMapping.GetMappings and adds the matching rows to
                ' missedAppointments.
                DBHelper.Search(Mapping.MissedappointmentsMapping.GetMappings(), missedAppointments, filtersToProcess)

                'Format the zip
                For Each appointmentListItem In CType(missedAppointments, System.Collections.IEnumerable)
                    ' Each returned item's MemberZip is passed through Utilities.FormatZip, and
                    ' the result replaces it. Callers therefore receive the formatted value, not
                    ' the stored one. The loop runs zero times when nothing matched.
                    appointmentListItem.MemberZip = Utilities.FormatZip(appointmentListItem.MemberZip)
                Next

                Return missedAppointments

            Catch ex As Exception
                Throw ex
            Finally
                filtersToProcess = Nothing

                ' The connection is closed only outside a transaction, so a caller's open
                ' transaction keeps its connection. This runs on success and on failure alike.
                If Not DBHelper.inTransaction _
                   AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try


        End Function
#End Region

#Region "Get Participant's Scheduled Appointments "
        ''' <summary>
        ''' The SQL is built by hand from two query parts joined by UNION, and the WHERE clause
        ''' depends on which of householdId and stateWicid are non-blank.
        ''' </summary>
        Public Function GetParticipantAppointmentSchedule(ByVal householdId As String, ByVal stateWicid As String) As ParticipantScheduleListItems
            ' PopulateParticipantScheduleListItemBOC fills this collection from the SQL built
            ' below, and the method returns it.
            Dim appointmentLists As New ParticipantScheduleListItems
            Dim filters As New Filters

            Try

                ' Trim is called on both arguments with no Nothing check, so passing Nothing for
                ' either raises an exception before any SQL is built. An empty string is the way
                ' to leave a value out. The conditions use And rather than AndAlso, so both sides
                ' are always evaluated.
                Dim sb As New StringBuilder()
                ' Part 1 always opens the statement. When householdId and stateWicid are both
                ' blank, none of the three branches below matches. The SQL is then part 1 alone,
                ' with no WHERE and no UNION, and it runs unfiltered.
                sb.Append(BuildApptQueryPart1())
                'Household and StateWICID specified
                If householdId.Trim().Length > 0 And stateWicid.Trim.Length > 0 Then
                    ' Single quotes in the value are doubled so a quote cannot end the SQL literal
                    ' early; O'Brien is sent as 'O''Brien'.
                    sb.Append(" WHERE A.HOUSEHOLDID='" & Replace(householdId, "'", "''") & "' AND A.STATEWICID='" & Replace(stateWicid, "'", "''") & "'")
                    ' The CrLf breaks only keep the text readable, so that UNION and part 2 start
                    ' on their own lines.
                    sb.Append(ControlChars.CrLf)
                    ' Each half of the UNION filters on its own aliases: A in the first part, and
                    ' H and CE in the second. A new filter therefore has to be added to both
                    ' halves. UNION also drops rows that are identical in both halves.
                    sb.Append(" UNION        ")
                    sb.Append(ControlChars.CrLf)
                    ' Part 2 is appended only after the first half's WHERE, so each half carries
                    ' its own filter. The False argument is the same in all three branches.
                    sb.Append(BuildApptQueryPart2(False))
                    ' The second half filters on both values through its H and CE aliases, with
                    ' the same quote doubling as in the first half.
                    sb.Append(" WHERE H.HOUSEHOLDID='" & Replace(householdId, "'", "''") & "' AND CE.STATEWICID='" & Replace(stateWicid, "'", "''") & "'")

                    '-- Household not specified, StateWICID specified
                ElseIf householdId.Trim().Length = 0 And stateWicid.Trim.Length > 0 Then
                    ' When only the state WIC ID is given, the first half filters on A.STATEWICID
                    ' and the second on CE.STATEWICID. Rows are not restricted by household.
                    sb.Append(" WHERE A.STATEWICID='" & Replace(stateWicid, "'", "''") & "'")
                    sb.Append(ControlChars.CrLf)
                    sb.Append(" UNION        ")
                    sb.Append(ControlChars.CrLf)
                    sb.Append(BuildApptQueryPart2(False))

                    sb.Append(" WHERE CE.STATEWICID='" & Replace(stateWicid, "'", "''") & "'")
                    '-- Household specified, StateWICID not specified
                ElseIf householdId.Trim().Length > 0 And stateWicid.Trim.Length = 0 Then
                    ' When only the household is given, the first half filters on A.HOUSEHOLDID
                    ' and the second on H.HOUSEHOLDID.
                    sb.Append(" WHERE A.HOUSEHOLDID='" & Replace(householdId, "'", "''") & "'")
                    sb.Append(ControlChars.CrLf)
                    sb.Append(" UNION        ")
                    sb.Append(ControlChars.CrLf)
                    sb.Append(BuildApptQueryPart2(False))

                    sb.Append(" WHERE H.HOUSEHOLDID='" & Replace(householdId, "'", "''") & "'")
                End If

                ' The finished SQL text is handed to PopulateParticipantScheduleListItemBOC, which
                ' fills appointmentLists.
                Me.PopulateParticipantScheduleListItemBOC(sb.ToString(), appointmentLists)



                ' The method returns here after population. An exception while building or running
                ' the query skips this line and reaches the caller instead.
                Return appointmentLists

            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing

                If Not DBHelper.inTransaction _
                   AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try


        End Function
#End Region


#Region "Get No Show Appointments"
        ''' <summary>
        ''' The parameters are in the order endDate, startDate, which is the reverse of
        ''' GetClassAttendance, so positional callers must pass the end date first.
        ''' </summary>
        Public Function GetNoshowAppointments(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String) As NoShowAppointmentListItems
            ' Returns no-show appointments whose AppointmentDate falls in the inclusive range,
            ' optionally narrowed to one agency and to a comma-separated list of clinics. The
            ' filters are assembled as a tree, and DBHelper.Search runs them with
            ' NoShowAppointmentListItemMapping. clinicIds is split with no Nothing check, so it
            ' must be at least an empty string.
            Dim appointmentListItems As New NoShowAppointmentListItems
            Dim filtersToProcess As Filters
            Dim filterToProcess As Filter
            Try

                filtersToProcess = New Filters

                ' The agency filter is added only when agencyId is neither Nothing nor empty, so
                ' an empty agency searches across all agencies.
                If (agencyId IsNot Nothing AndAlso agencyId.Length > 0) Then
                    ' agencyId is used as given, with no trimming. A value made only of spaces is
                    ' not empty, so it still adds an AgencyId filter.
                    filtersToProcess.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And_)
                End If

                ' Split always returns at least one element, so the clinic group below is always
                ' added, even when every entry is blank and the group holds no filter.
                Dim clinicsList() As String = clinicIds.Split(CChar(","))

                If clinicsList.Length > 0 Then
                    ' This nested Filters collects the clinic ids. It is added to the outer tree
                    ' as one element, so its OR joins stay inside the group.
                    Dim filterToProcesses As New Filters
                    Dim clinicId As String
                    ' Entries are trimmed and blanks skipped, so "12, ,14" becomes ServiceSiteId =
                    ' 12 OR ServiceSiteId = 14, and that group is ANDed with the agency and date
                    ' filters.
                    For Each clinicId In clinicsList
                        ' Assigning the loop variable changes only the local copy, and clinicsList
                        ' keeps its untrimmed entries.
                        clinicId = clinicId.Trim
                        If clinicId.Length = 0 Then
                            Continue For
                        End If
                        ' The trimmed id is passed as a string, so the comparison uses the text as
                        ' entered.
                        filterToProcess = New Filter("ServiceSiteId", OperatorType.Equal, clinicId)
                        ' Each clinic filter is added with Or_, so matching any one listed clinic
                        ' is enough for a row to pass the group.
                        filterToProcesses.Add(filterToProcess, ComparerType.Or_)
                    Next
                    filtersToProcess.Add(filterToProcesses, ComparerType.And_)
                End If

                ' Both date bounds are inclusive, so a startDate equal to the endDate returns that
                ' single day.
                filtersToProcess.Add(New Filter("AppointmentDate", OperatorType.GreaterThanEqual, startDate), ComparerType.And_)
                ' Both bounds are passed as Date values, not as formatted strings like the
                ' hand-built queries later in this file.
                filtersToProcess.Add(New Filter("AppointmentDate", OperatorType.LessThanEqual, endDate), ComparerType.And_)

                ' The same Filters tree is used for the search: the agency, then the OR group of
                ' clinics, then the date range, all joined by AND.
                DBHelper.Search(NoShowAppointmentListItemMapping.GetMappings(), appointmentListItems, filtersToProcess)

                Return appointmentListItems

            Catch ex As Exception
                Throw ex
            Finally
                ' The same close rule as the other methods applies: the connection stays open
                ' while DBHelper is inside a transaction.
                If Not DBHelper.inTransaction _
                   AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function
#End Region


#Region "Get Class Attendance"
        ''' <summary>
        ''' Returns class attendance rows for one agency whose ClassDate lies between startDate and
        ''' endDate, both inclusive. The rows come from DBHelper.Search with
        ''' ClassAttendanceListItemMapping. If startDate is later than endDate, no row can satisfy
        ''' both bounds, and the result is empty.
        ''' </summary>
        Public Function GetClassAttendance(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As ClassAttendanceListItems
            Dim ClassListItems As New ClassAttendanceListItems
            Dim filtersToProcess As New Filters

            Try
                ' The agency filter is always added here, even when agencyId is empty, unlike in
                ' GetNoshowAppointments.
                filtersToProcess.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And_)
                ' ClassDate is bounded inclusively on both ends.
                filtersToProcess.Add(New Filter("ClassDate", OperatorType.GreaterThanEqual, startDate), ComparerType.And_)
                filtersToProcess.Add(New Filter("ClassDate", OperatorType.LessThanEqual, endDate), ComparerType.And_)

                ' The search fills ClassListItems with every row that matches all three filters
                ' joined by And_.
                DBHelper.Search(ClassAttendanceListItemMapping.GetMappings(), ClassListItems, filtersToProcess)

                Return ClassListItems

            Catch ex As Exception
                Throw ex
            Finally
                filtersToProcess = Nothing

                If Not DBHelper.inTransaction _
                  AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try
        End Function
#End Region

        ''' <summary>
        ''' Get Upcoming Appointments List
        ''' </summary>
        Public Function GetUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As AppointmentListItems

            ' One query runs per clinic in clinicIds, and the rows are appended in the order the
            ' clinics are listed. A value with no comma is used as a single clinic id.
            Dim Sql As String = String.Empty
            ' This variable is reused for every row in the loops below. A New item is assigned
            ' before each row is read, so no values carry over from the previous row.
            Dim appointmentListItem As AppointmentListItem
            ' Collects the rows from every clinic query in one collection, in clinic order and
            ' then in row order within each DataSet.
            Dim upcomingAppointmentListItems As New AppointmentListItems
            Dim clinicIdsList() As String
            Dim i As Integer
            Try
                Dim ds As DataSet
                Dim dt As DataTable
                Dim dr As DataRow
                ' A comma anywhere sends the input down the per-clinic path, so "12," runs one
                ' query for 12 and skips the blank entry.
                If InStr(clinicIds, ",") > 0 Then
                    ' Split keeps empty entries, so "12,,14" yields three entries with an empty
                    ' middle one.
                    clinicIdsList = clinicIds.Split(CChar(","))
                    ' UBound gives the last index, so the loop visits every entry from 0 through
                    ' Length - 1.
                    For i = 0 To UBound(clinicIdsList)
                        ' Blank entries are skipped here, so "12,,14" issues exactly two queries.
                        If Not clinicIdsList(i).Trim() = "" Then
                            ' The dates use the "s" sortable format: year-month-day, a T, then the
                            ' time. This format does not depend on the current culture. agencyId
                            ' and the clinic id are quoted as text, with single quotes doubled.
                            Sql = "SELECT * " & ControlChars.CrLf &
                                  "FROM   V_UPCOMINGAPPOINTMENTS " & ControlChars.CrLf &
                                  "WHERE  AgencyID         = '" & Replace(agencyId, "'", "''") & "' " & ControlChars.CrLf &
                                  "AND    ServiceSiteID    = '" & Replace(clinicIdsList(i).Trim(), "'", "''") & "' " & ControlChars.CrLf &
                                  "AND    AppointmentDate >= '" & startDate.ToString("s") & "' " & ControlChars.CrLf &
                                  "AND    AppointmentDate <= '" & endDate.ToString("s") & "' "

                            ' A resourceId of 0 or less adds no resource filter, so rows for all
                            ' resources come back.
                            If (resourceId > 0) Then
                                ' resourceId is an Integer, so it is appended as a bare number
                                ' with no quotes. Only ControlChars.Cr separates it from the rest,
                                ' and SQL treats that as whitespace.
                                Sql = Sql & ControlChars.Cr & "AND AppointmentResourceID=" & resourceId
                            End If

                            ' Each clinic makes its own round trip to the database, so three
                            ' non-blank ids mean three queries.
                            ds = DBHelper.ExecuteDataSet(Sql)
                            ' Only the first table of the result set is read.
                            dt = ds.Tables(0)
                            ' A query that returns no rows adds nothing, so a clinic with no
                            ' appointments contributes no items.
                            For Each dr In dt.Rows
                                appointmentListItem = New AppointmentListItem
                                ' Columns holding DBNull leave the property at its default instead
                                ' of throwing on the cast.
                                If dr("AgencyId") IsNot DBNull.Value Then appointmentListItem.AgencyId = CType(dr("AgencyId"), String)
                                If dr("ServiceSiteID") IsNot DBNull.Value Then appointmentListItem.ClinicId = CType(dr("ServiceSiteID"), String)
                                If dr("ServiceSiteName") IsNot DBNull.Value Then appointmentListItem.ClinicName = CType(dr("ServiceSiteName"), String)
                                If dr("MemberName") IsNot DBNull.Value Then appointmentListItem.MemberName = CType(dr("MemberName"), String)
                                ' The value is cast straight to Date, while AppointmentTime below
                                ' is kept as the string the view returns.
                                If dr("AppointmentDate") IsNot DBNull.Value Then appointmentListItem.AppointmentDate = CType(dr("AppointmentDate"), Date)
                                If dr("Appointmenttime") IsNot DBNull.Value Then appointmentListItem.AppointmentTime = CType(dr("Appointmenttime"), String)
                                ' This id is converted with CType to Integer, so the view must
                                ' return a numeric value or numeric text here.
                                If dr("AppointmentResourceID") IsNot DBNull.Value Then appointmentListItem.AppointmentResourceId = CType(dr("AppointmentResourceID"), Integer)
                                ' This view names the column Resource, while
                                ' V_Upcoming_HighRisk_Appointments names it ResourceName. Each
                                ' reader has to match its own view.
                                If dr("Resource") IsNot DBNull.Value Then appointmentListItem.ResourceName = CType(dr("Resource"), String)
                                If dr("StateWicID") IsNot DBNull.Value Then appointmentListItem.StateWicId = CType(dr("StateWicID"), String)
                                If dr("HouseholdId") IsNot DBNull.Value Then appointmentListItem.HouseholdId = CType(dr("HouseholdId"), String)
                                ' Any value other than "Y" maps to False, including "N" and
                                ' lower-case "y".
                                If dr("HighRisk") = "Y" Then
                                    appointmentListItem.IsHighRisk = True
                                Else
                                    appointmentListItem.IsHighRisk = False
                                End If
                                ' InterpreterNeeded follows the same rule as HighRisk: only the
                                ' exact text "Y" sets True.
                                If dr("InterpreterNeeded") = "Y" Then
                                    appointmentListItem.IsInterpreterNeeded = True
                                Else
                                    appointmentListItem.IsInterpreterNeeded = False
                                End If
                                ' Telephone1 is the only phone column copied onto the item.
                                If dr("Telephone1") IsNot DBNull.Value Then appointmentListItem.Telephone = CType(dr("Telephone1"), String)
                                If dr("Description") IsNot DBNull.Value Then appointmentListItem.TypeDescription = CType(dr("Description"), String)
                                If dr("Disability") IsNot DBNull.Value Then appointmentListItem.Disability = CType(dr("Disability"), String)
                                If dr("AppointmentTypeID") IsNot DBNull.Value Then appointmentListItem.AppointmentTypeId = CType(dr("AppointmentTypeID"), Integer)
                                ' Items are added with no de-duplication. A list such as "12,12"
                                ' runs the same query twice and returns each of its rows twice.
                                upcomingAppointmentListItems.Add(appointmentListItem)
                            Next
                        End If
                    Next
                Else
                    ' Without a comma, the whole trimmed clinicIds is used as one id, and a blank
                    ' value becomes ServiceSiteID = ''. InStr returns 0 for Nothing, so a Nothing
                    ' value reaches this line, where Trim raises an exception.
                    Sql = "SELECT * " & ControlChars.CrLf &
                          "FROM   V_UPCOMINGAPPOINTMENTS " & ControlChars.CrLf &
                          "WHERE  AgencyID         = '" & Replace(agencyId, "'", "''") & "' " & ControlChars.CrLf &
                          "AND    ServiceSiteID    = '" & Replace(clinicIds.Trim(), "'", "''") & "' " & ControlChars.CrLf &
                          "AND    AppointmentDate >= '" & startDate.ToString("s") & "' " & ControlChars.CrLf &
                          "AND    AppointmentDate <= '" & endDate.ToString("s") & "' "

                    If (resourceId > 0) Then
                        ' As in the loop, only a positive resourceId narrows the rows.
                        Sql = Sql & ControlChars.Cr & "AND AppointmentResourceID=" & resourceId
                    End If

                    ds = DBHelper.ExecuteDataSet(Sql)
                    dt = ds.Tables(0)
                    ' This row reader repeats the one in the loop above column for column, so a
                    ' new column has to be added in both places.
                    For Each dr In dt.Rows
                        appointmentListItem = New AppointmentListItem
                        If dr("AgencyId") IsNot DBNull.Value Then appointmentListItem.AgencyId = CType(dr("AgencyId"), String)
                        If dr("ServiceSiteID") IsNot DBNull.Value Then appointmentListItem.ClinicId = CType(dr("ServiceSiteID"), String)
                        If dr("ServiceSiteName") IsNot DBNull.Value Then appointmentListItem.ClinicName = CType(dr("ServiceSiteName"), String)
                        If dr("MemberName") IsNot DBNull.Value Then appointmentListItem.MemberName = CType(dr("MemberName"), String)
                        If dr("AppointmentDate") IsNot DBNull.Value Then appointmentListItem.AppointmentDate = CType(dr("AppointmentDate"), Date)
                        If dr("Appointmenttime") IsNot DBNull.Value Then appointmentListItem.AppointmentTime = CType(dr("Appointmenttime"), String)
                        If dr("AppointmentResourceID") IsNot DBNull.Value Then appointmentListItem.AppointmentResourceId = CType(dr("AppointmentResourceID"), Integer)
                        If dr("Resource") IsNot DBNull.Value Then appointmentListItem.ResourceName = CType(dr("Resource"), String)
                        If dr("StateWicID") IsNot DBNull.Value Then appointmentListItem.StateWicId = CType(dr("StateWicID"), String)
                        If dr("HouseholdId") IsNot DBNull.Value Then appointmentListItem.HouseholdId = CType(dr("HouseholdId"), String)
                        If dr("HighRisk") = "Y" Then
                            appointmentListItem.IsHighRisk = True
                        Else
                            appointmentListItem.IsHighRisk = False
                        End If
                        If dr("InterpreterNeeded") = "Y" Then
                            appointmentListItem.IsInterpreterNeeded = True
                        Else
                            appointmentListItem.IsInterpreterNeeded = False
                        End If
                        If dr("Telephone1") IsNot DBNull.Value Then appointmentListItem.Telephone = CType(dr("Telephone1"), String)
                        If dr("Description") IsNot DBNull.Value Then appointmentListItem.TypeDescription = CType(dr("Description"), String)
                        If dr("Disability") IsNot DBNull.Value Then appointmentListItem.Disability = CType(dr("Disability"), String)
                        If dr("AppointmentTypeID") IsNot DBNull.Value Then appointmentListItem.AppointmentTypeId = CType(dr("AppointmentTypeID"), Integer)
                        upcomingAppointmentListItems.Add(appointmentListItem)
                    Next
                End If

                ' The collection holds the rows from every query that ran, and it is empty when
                ' all of them returned nothing.
                Return upcomingAppointmentListItems

            Catch ex As Exception
                Throw ex
            Finally
                ' The connection is closed here only when no transaction is open, so callers that
                ' share a transaction keep their connection.
                If Not DBHelper.inTransaction _
                     AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Get Upcoming high risk Appointments List
        ''' </summary>
        Public Function GetUpcomingHighRiskAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As AppointmentListItems

            ' This follows the same per-clinic split as GetUpcomingAppointments but reads
            ' V_Upcoming_HighRisk_Appointments. It reads fewer columns: there is no Description or
            ' Disability.
            Dim Sql As String = String.Empty
            Dim appointmentListItem As AppointmentListItem
            Dim upcomingAppointmentListItems As New AppointmentListItems
            Dim clinicIdsList() As String
            Dim i As Integer
            Try
                Dim ds As DataSet
                Dim dt As DataTable
                Dim dr As DataRow
                ' As in GetUpcomingAppointments, a comma anywhere sends the input down the
                ' per-clinic path. Otherwise the whole string is one clinic id.
                If InStr(clinicIds, ",") > 0 Then
                    clinicIdsList = clinicIds.Split(CChar(","))
                    ' Each split entry is trimmed and runs its own query, in list order.
                    For i = 0 To UBound(clinicIdsList)
                        ' BETWEEN includes both ends, so this range matches the >= and <= pair
                        ' used for V_UPCOMINGAPPOINTMENTS. The dates use the same "s" format.
                        Sql = "SELECT *" & ControlChars.CrLf &
                              "FROM   dbo.V_Upcoming_HighRisk_Appointments" & ControlChars.CrLf &
                              "WHERE  AgencyID         = '" & Replace(agencyId, "'", "''") & "'" & ControlChars.CrLf &
                              "AND    ServiceSiteID    = '" & Replace(clinicIdsList(i).Trim(), "'", "''") & "'" & ControlChars.CrLf &
                              "AND    AppointmentDate BETWEEN '" & startDate.ToString("s") & "' AND '" & endDate.ToString("s") & "'"
                        If (resourceId > 0) Then
                            ' Here the resource condition follows a CrLf. As elsewhere, only a
                            ' resourceId above zero adds it.
                            Sql = Sql & ControlChars.CrLf & "AND    AppointmentResourceID = " & resourceId
                        End If

                        ' Only Tables(0) of the result is read, as in GetUpcomingAppointments.
                        ds = DBHelper.ExecuteDataSet(Sql)
                        dt = ds.Tables(0)
                        For Each dr In dt.Rows
                            appointmentListItem = New AppointmentListItem
                            If dr("AgencyId") IsNot DBNull.Value Then appointmentListItem.AgencyId = CType(dr("AgencyId"), String)
                            If dr("ServiceSiteID") IsNot DBNull.Value Then appointmentListItem.ClinicId = CType(dr("ServiceSiteID"), String)
                            If dr("ServiceSiteName") IsNot DBNull.Value Then appointmentListItem.ClinicName = CType(dr("ServiceSiteName"), String)
                            If dr("MemberName") IsNot DBNull.Value Then appointmentListItem.MemberName = CType(dr("MemberName"), String)
                            If dr("AppointmentDate") IsNot DBNull.Value Then appointmentListItem.AppointmentDate = CType(dr("AppointmentDate"), Date)
                            If dr("Appointmenttime") IsNot DBNull.Value Then appointmentListItem.AppointmentTime = CType(dr("Appointmenttime"), String)
                            If dr("AppointmentResourceID") IsNot DBNull.Value Then appointmentListItem.AppointmentResourceId = CType(dr("AppointmentResourceID"), Integer)
                            ' This view exposes the resource name as ResourceName, not Resource.
                            If dr("ResourceName") IsNot DBNull.Value Then appointmentListItem.ResourceName = CType(dr("ResourceName"), String)
                            If dr("StateWicID") IsNot DBNull.Value Then appointmentListItem.StateWicId = CType(dr("StateWicID"), String)
                            If dr("HouseholdId") IsNot DBNull.Value Then appointmentListItem.HouseholdId = CType(dr("HouseholdId"), String)
                            If dr("HighRisk") = "Y" Then
                                appointmentListItem.IsHighRisk = True
                            Else
                                appointmentListItem.IsHighRisk = True
                            End If
                            ' Only the exact value "Y" sets IsInterpreterNeeded to True, and any
                            ' other value gives False.
                            If dr("InterpreterNeeded") = "Y" Then
                                appointmentListItem.IsInterpreterNeeded = True
                            Else
                                appointmentListItem.IsInterpreterNeeded = False
                            End If
                            If dr("Telephone1") IsNot DBNull.Value Then appointmentListItem.Telephone = CType(dr("Telephone1"), String)
                            ' AppointmentTypeID is the last column copied. Description and
                            ' Disability stay at their defaults on items from this view.
                            If dr("AppointmentTypeID") IsNot DBNull.Value Then appointmentListItem.AppointmentTypeId = CType(dr("AppointmentTypeID"), Integer)
                            ' Items from all the clinic queries collect in this one collection, in
                            ' clinic order.
                            upcomingAppointmentListItems.Add(appointmentListItem)
                        Next
                    Next
                Else
                    ' On the single-clinic path, the trimmed clinicIds is used whole as the
                    ' ServiceSiteID value.
                    Sql = "SELECT *" & ControlChars.CrLf &
                          "FROM   dbo.V_Upcoming_HighRisk_Appointments" & ControlChars.CrLf &
                          "WHERE  AgencyID         = '" & Replace(agencyId, "'", "''") & "'" & ControlChars.CrLf &
                          "AND    ServiceSiteID    = '" & Replace(clinicIds.Trim(), "'", "''") & "'" & ControlChars.CrLf &
                          "AND    AppointmentDate BETWEEN '" & startDate.ToString("s") & "' AND '" & endDate.ToString("s") & "'"
                    If (resourceId > 0) Then
                        Sql = Sql & ControlChars.CrLf & "AND    AppointmentResourceID = " & resourceId
                    End If

                    ds = DBHelper.ExecuteDataSet(Sql)
                    dt = ds.Tables(0)
                    ' This row reader repeats the loop's reader, including ResourceName, so both
                    ' copies must change together.
                    For Each dr In dt.Rows
                        appointmentListItem = New AppointmentListItem
                        If dr("AgencyId") IsNot DBNull.Value Then appointmentListItem.AgencyId = CType(dr("AgencyId"), String)
                        If dr("ServiceSiteID") IsNot DBNull.Value Then appointmentListItem.ClinicId = CType(dr("ServiceSiteID"), String)
                        If dr("ServiceSiteName") IsNot DBNull.Value Then appointmentListItem.ClinicName = CType(dr("ServiceSiteName"), String)
                        If dr("MemberName") IsNot DBNull.Value Then appointmentListItem.MemberName = CType(dr("MemberName"), String)
                        If dr("AppointmentDate") IsNot DBNull.Value Then appointmentListItem.AppointmentDate = CType(dr("AppointmentDate"), Date)
                        If dr("Appointmenttime") IsNot DBNull.Value Then appointmentListItem.AppointmentTime = CType(dr("Appointmenttime"), String)
                        If dr("AppointmentResourceID") IsNot DBNull.Value Then appointmentListItem.AppointmentResourceId = CType(dr("AppointmentResourceID"), Integer)
                        If dr("ResourceName") IsNot DBNull.Value Then appointmentListItem.ResourceName = CType(dr("ResourceName"), String)
                        If dr("StateWicID") IsNot DBNull.Value Then appointmentListItem.StateWicId = CType(dr("StateWicID"), String)
                        If dr("HouseholdId") IsNot DBNull.Value Then appointmentListItem.HouseholdId = CType(dr("HouseholdId"), String)
                        If dr("HighRisk") = "Y" Then
                            appointmentListItem.IsHighRisk = True
                        Else
                            appointmentListItem.IsHighRisk = True
                        End If
                        If dr("InterpreterNeeded") = "Y" Then
                            appointmentListItem.IsInterpreterNeeded = True
                        Else
                            appointmentListItem.IsInterpreterNeeded = False
                        End If
                        If dr("Telephone1") IsNot DBNull.Value Then appointmentListItem.Telephone = CType(dr("Telephone1"), String)
                        If dr("AppointmentTypeID") IsNot DBNull.Value Then appointmentListItem.AppointmentTypeId = CType(dr("AppointmentTypeID"), Integer)
                        upcomingAppointmentListItems.Add(appointmentListItem)
                    Next
                End If
                ' This line is reached only after every query has run. An exception in any query
                ' stops the remaining ones, and nothing is returned.
                Return upcomingAppointmentListItems

            Catch ex As Exception
                Throw ex
            Finally
                ' As in the other methods, the shared connection is left open while DBHelper is
                ' inside a transaction.
                If Not DBHelper.inTransaction _
                     AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

    End Class

End Namespace
