' Builds filtered queries for participants, on-site members and transfer history, and runs them
' through DBHelper. The four public participant searches check their own required criteria and
' then hand every argument to the private Search. Search turns each non-empty argument into a
' filter, picks a view from the search type and from whether a PAN number was given, and runs the
' query under a temporary row limit. GetOnsiteList and GetXferHistory build their own filters, and
' ClearOnSiteList issues a direct SQL update. Every database method closes the shared connection
' when it finishes unless DBHelper reports an open transaction.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

''' <summary>
''' This class obtains participant information.
''' </summary>
Public Class ParticipantSearch
    Inherits BusinessManagerBase


    ''' <summary>
    ''' Selects behaviour inside Search: pstOnSite adds the on-premises filter, pstDailyAppointments
    ''' switches to the appointment views, and the other two values use the participant list views
    ''' with no extra filter.
    ''' </summary>
    Private Enum ParticipantSearchTypeEnum
        pstClinic
        pstOnSite
        pstStatewide
        pstDailyAppointments
    End Enum

#Region " Interface Functions "

    ''' <summary>
    ''' Performs no checks; each public search validates its own arguments before calling Search.
    ''' </summary>
    Public Overrides Sub Verify()

        'nothing yet

    End Sub
#End Region

#Region "Statewide"

    ''' <summary>
    ''' Minimum search criteria: any one criterion
    ''' </summary>
    Public Function SearchStatewide(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems
        Dim pListItems As New ParticipantListItems
        Try

            ' VB And evaluates every operand, so each argument must be a non-Nothing string, and
            ' an empty string means the criterion was not supplied. Agency ID alone is enough to
            ' pass this check.
            If householdId.Length = 0 And stateWicId.Length = 0 _
                And lastName.Length = 0 And firstName.Length = 0 _
                And middleInitial.Length = 0 And dateOfBirth.Length = 0 _
                And ssn.Length = 0 And agencyId.Length = 0 And panNumber.Length = 0 _
                And AuthRepLastName.Length = 0 And AuthRepFirstName.Length = 0 And AuthRepMiddleInitial.Length = 0 Then

                Throw New Exception("No criteria specified. Operation cancelled.")
            End If
            ' Statewide passes an empty clinic ID and appointment date, so Search adds no
            ' ServicesiteId or AppointmentDate filter and reads from the participant list view.
            pListItems = Search(ParticipantSearchTypeEnum.pstStatewide, agencyId, "", stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, "", panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

        Catch ex As Exception

            Throw (ex)
        End Try
        Return pListItems
    End Function

#End Region

#Region "Agency Wide - All Clinics"
    ''' <summary>
    ''' Minimum search criteria: AgencyID and one of HH ID, State WIC ID, Last Name,
    ''' First Name, Middle Initial, DOB, ID
    ''' run the query for search type of clinic so that it doesn't return members who are onsite
    ''' </summary>
    Public Function SearchClinic(ByVal agencyId As String, ByVal clinicId As String, ByVal statewicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateofBirth As String, ByVal ssn As String, ByVal panNumber As String, _
                                 ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems
        Dim pListItems As New ParticipantListItems

        Try
            ' The agency check runs first, so when the agency and all other criteria are empty the
            ' caller sees the agency message. Clinic ID is optional and does not count toward the
            ' one-criterion minimum.
            If agencyId.Length = 0 Then

                Throw New Exception("Agency ID is required. Operation cancelled.")

            End If
            If householdId.Length = 0 And statewicId.Length = 0 And lastName.Length = 0 And firstName.Length = 0 And middleInitial.Length = 0 And dateofBirth.Length = 0 And ssn.Length = 0 And panNumber.Length = 0 _
            And AuthRepLastName.Length = 0 And AuthRepFirstName.Length = 0 And AuthRepMiddleInitial.Length = 0 Then

                Throw New Exception("No criteria specified. Operation cancelled.")

            End If
            'run the query for search type of clinic so that it doesn't return members who are onsite
            pListItems = Search(ParticipantSearchTypeEnum.pstClinic, agencyId, clinicId, statewicId, householdId, lastName, firstName, middleInitial, dateofBirth, ssn, "", panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

        Catch ex As Exception

            Throw (ex)
        End Try

        Return pListItems
    End Function

#End Region

#Region " Single Clinic "

    ''' <summary>
    ''' Minimum search criteria: ClinicId and AgencyId
    ''' </summary>
    Public Function SearchOnSite(ByVal agencyId As String, ByVal clinicid As String, ByVal statewicid As String, ByVal householdid As String, ByVal lastname As String, ByVal firstname As String, ByVal middleinitial As String, ByVal dateofbirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems
        Dim pListItems As New ParticipantListItems

        Try

            ' Clinic is checked before agency, so when both are empty the clinic message is the
            ' one raised. No other criterion is required here.
            If clinicid.Length = 0 Then

                Throw New Exception("Clinic ID is required. Operation cancelled.")

            End If

            If agencyId.Length = 0 Then

                Throw New Exception("Agency ID is required. Operation cancelled.")

            End If

            pListItems = Search(ParticipantSearchTypeEnum.pstOnSite, "", "", statewicid, householdid, lastname, firstname, middleinitial, dateofbirth, ssn, "", panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

        Catch ex As Exception

            Throw (ex) 'the exception is displayed to the user.
        End Try

        Return pListItems
    End Function

    ''' <summary>
    ''' Minimum search criteria: ClinicId, AgencyId and Appt Date
    ''' </summary>
    Public Function SearchDailyAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems
        Dim pListItems As New ParticipantListItems

        Try
            If clinicId.Length = 0 Then

                Throw New Exception("Clinic ID is required. Operation cancelled.")

            End If

            If agencyId.Length = 0 Then

                Throw New Exception("Agency ID is required. Operation cancelled.")

            End If

            ' Only emptiness is checked here; Search later rejects a non-empty value that IsDate
            ' does not accept.
            If apptDate.Length = 0 Then

                Throw New Exception("Appt Date is required. Operation cancelled.")

            End If

            ' Forwards both IDs and the date, so Search filters on agency, clinic and the whole
            ' appointment day and reads from an appointment view.
            pListItems = Search(ParticipantSearchTypeEnum.pstDailyAppointments, agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

        Catch ex As Exception

            Throw (ex) 'the exception is displayed to the user.
        End Try

        Return pListItems
    End Function
#End Region

#Region " Search "
    ''' <summary>
    '''  Searches by id, lastname, firstname, authorized representative and PAN number.
    '''  Checks that the Date of Birth is in the correct format.
    ''' </summary>
    Private Function Search(ByVal searchType As ParticipantSearchTypeEnum, ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, Optional ByVal onSiteOnly As Boolean = False) As ParticipantListItems
        Dim pListItems As New ParticipantListItems
        Dim filters As Filters
        Dim tempFilters As Filters
        Dim AuthRepFilters As Filters
        Try

            ' filters gains one entry per non-empty argument. tempFilters and AuthRepFilters are
            ' reused for each name group, and each group is added to filters before the variable
            ' is replaced.
            filters = New Filters
            ' ID fields match by prefix: household ID "123" becomes the pattern "123%", so "1234"
            ' matches as well.
            If householdId.Length > 0 Then
                filters.Add(New Filter("HouseholdID", OperatorType.BeginsWith, householdId & "%"))
            End If
            If stateWicId.Length > 0 Then
                filters.Add(New Filter("StateWicID", OperatorType.BeginsWith, stateWicId & "%"))
            End If
            If lastName.Length > 0 Then
                ' A name matches when either the plain Like test or the prefix test holds. The two
                ' tests are joined with Or inside their own group, and that group is joined to the
                ' other criteria with And. For "Smi" the group holds Like "Smi" and BeginsWith
                ' "Smi%".
                tempFilters = New Filters
                tempFilters.Add(New Filter("LastName", OperatorType.[Like], lastName), ComparerType.And)
                tempFilters.Add(New Filter("LastName", OperatorType.BeginsWith, lastName & "%"), ComparerType.Or)
                filters.Add(tempFilters, ComparerType.And)
            End If
            If firstName.Length > 0 Then
                tempFilters = New Filters
                tempFilters.Add(New Filter("FirstName", OperatorType.[Like], firstName), ComparerType.And)
                tempFilters.Add(New Filter("FirstName", OperatorType.BeginsWith, firstName & "%"), ComparerType.Or)
                filters.Add(tempFilters, ComparerType.And)
            End If
            ' Middle initials must match exactly, unlike the name fields.
            If middleInitial.Length > 0 Then
                filters.Add(New Filter("MiddleInitial", OperatorType.Equal, middleInitial))
            End If

            ''Added AuthorizedRep first name, last name and middle initial - Same filter as what is already for first name, last name and middle initial
            If AuthRepLastName.Length > 0 Then
                ' Authorized representative names get the same Like-or-prefix group as the
                ' participant names, and each group is joined to the filters with And.
                AuthRepFilters = New Filters
                AuthRepFilters.Add(New Filter("AuthRepLastName", OperatorType.[Like], AuthRepLastName), ComparerType.And)
                AuthRepFilters.Add(New Filter("AuthRepLastName", OperatorType.BeginsWith, AuthRepLastName & "%"), ComparerType.Or)
                filters.Add(AuthRepFilters, ComparerType.And)
            End If
            If AuthRepFirstName.Length > 0 Then
                AuthRepFilters = New Filters
                AuthRepFilters.Add(New Filter("AuthRepFirstName", OperatorType.[Like], AuthRepFirstName), ComparerType.And)
                AuthRepFilters.Add(New Filter("AuthRepFirstName", OperatorType.BeginsWith, AuthRepFirstName & "%"), ComparerType.Or)
                filters.Add(AuthRepFilters, ComparerType.And)
            End If
            If AuthRepMiddleInitial.Length > 0 Then
                filters.Add(New Filter("AuthRepMiddleInitial", OperatorType.Equal, AuthRepMiddleInitial))
            End If

            If dateOfBirth.Length > 0 Then
                ' The text is parsed with CDate in the current culture and compared as a Date for
                ' equality. Text that does not parse stops the search with an error instead of
                ' being ignored.
                If IsDate(dateOfBirth) Then
                    filters.Add(New Filter("DateOfBirth", OperatorType.Equal, CDate(dateOfBirth)))
                Else
                    Throw New Exception("Invalid date of birth date format. Operation cancelled.")
                End If
            End If
            If agencyId.Length > 0 Then
                filters.Add(New Filter("AgencyID", OperatorType.Equal, agencyId))
            End If
            If clinicId.Length > 0 Then
                ' The clinic ID is matched against the ServicesiteId column.
                filters.Add(New Filter("ServicesiteId", OperatorType.Equal, clinicId))
            End If
            If ssn.Length > 0 Then
                filters.Add(New Filter("ssn", OperatorType.Equal, ssn))
            End If
            ' Unlike the other fields, the PAN number is trimmed before the test. A value of only
            ' spaces therefore adds no PANNumber filter and also keeps the non-EBT view chosen
            ' below.
            If panNumber.Trim.Length > 0 Then
                filters.Add(New Filter("PANNumber", OperatorType.Equal, panNumber))
            End If
            If apptDate.Length > 0 Then
                If IsDate(apptDate) Then
                    'Get the exact date and then add 1 day and subtract one second to get the end/last moment of source date
                    Dim SourceDt As String = CStr(CDate(apptDate))
                    ' The window runs from the parsed date and time to one second before the same
                    ' moment on the next day, both held as strings in the current culture's
                    ' format. In en-US, "3/5/2024" gives 3/5/2024 12:00:00 AM through 3/5/2024
                    ' 11:59:59 PM. An input with a time of 10:00 would run until 9:59:59 the next
                    ' morning.
                    SourceDt = CDate(apptDate).ToString("G")
                    Dim DayAfterdate As String = CStr(CDate(apptDate).AddDays(1))
                    ' Subtracting one second from the next day gives the last second of the source
                    ' day, so LessEqualThan keeps that whole day and excludes the next midnight.
                    DayAfterdate = CStr(CDate(DayAfterdate).AddSeconds(-1))
                    filters.Add(New Filter("AppointmentDate", OperatorType.GreaterEqualThan, SourceDt))
                    filters.Add(New Filter("AppointmentDate", OperatorType.LessEqualThan, DayAfterdate))
                Else
                    Throw New Exception("Invalid appointment date format. Operation cancelled.")
                End If

            End If


            ' Only the on-site search adds this IsNot test on ONPREMISESDTTM, the same column that
            ' ClearOnSiteList sets to null.
            If searchType = ParticipantSearchTypeEnum.pstOnSite Then
                filters.Add(New Filter("ONPREMISESDTTM", OperatorType.IsNot, ""))
            End If

            Dim entity As FieldMappings
            ' Four views are possible: the appointment or the list view, each with or without EBT
            ' data. Only the EBT views get the extra PANNumber mapping to EBTCARDPANNBR, a
            ' 20-character string, so the PANNumber filter has a column to bind to.
            If searchType = ParticipantSearchTypeEnum.pstDailyAppointments Then
                entity = Mapping.ParticipantListItemWithApptsMapping.GetMappings
                If panNumber.Trim.Length > 0 Then
                    entity.TableName = "V_EBTPARTICIPANT_WITH_APPTS"
                    entity.Add(New FieldMapping("PANNumber", "EBTCARDPANNBR", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                Else
                    entity.TableName = "V_PARTICIPANT_WITH_APPTS"
                End If
            Else
                entity = Mapping.ParticipantListItemMapping.GetMappings
                If panNumber.Trim.Length > 0 Then
                    entity.TableName = "V_EBTPARTICIPANT_LIST"
                    entity.Add(New FieldMapping("PANNumber", "EBTCARDPANNBR", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                Else
                    entity.TableName = "V_PARTICIPANT_LIST"
                End If
            End If

            ' The shared DBHelper row limit is saved, set to the business-rule maximum for this
            ' one search, and restored in Finally even if the search throws. A failure while
            ' restoring is swallowed so it cannot replace the search's own exception.
            Dim selected_row_limit As Long
            selected_row_limit = DBHelper.RowstoReturn
            Try

                DBHelper.RowstoReturn = LocalCache.BusinessRules.GetMaxSearchRowsAllowed()

                ' Fills pListItems in place from the chosen view using the accumulated filters.
                DBHelper.Search(entity, pListItems, filters)

            Finally
                Try
                    DBHelper.RowstoReturn = selected_row_limit
                Catch ex As Exception

                End Try
            End Try

        Catch ex As Exception

            Throw ex  'the exception is displayed to the user.

        Finally
            'only close connection if not in transactioin
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                ' While DBHelper is in a transaction the connection stays open so the caller's
                ' transaction can keep using it. Otherwise the connection is closed after every
                ' search, including one that failed.
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return pListItems
    End Function

    Private Function TurnListIntoCommaSeperatedList(ByVal plItems As ParticipantListItems) As String

        Dim ParticipantListString As String = ""

        For Each pListItem As ParticipantListItem In plItems
            ParticipantListString &= ", " & pListItem.StateWicId
        Next
        ParticipantListString = "( " & ParticipantListString.Substring(2) & " )"
        Return ParticipantListString
    End Function

#End Region

#Region " Onsite "

    ''' <summary>
    ''' Lists members from one of two on-site views, chosen by showAllMembers. No argument is
    ''' required: an empty clinic or agency ID adds no filter, and with both empty the whole view is
    ''' read.
    ''' </summary>
    Public Function GetOnsiteList(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean) As OnSiteListItems
        Dim pListItems As New OnSiteListItems
        Dim filters As Filters

        filters = New Filters
        Try

            If clinicId.Length > 0 Then
                filters.Add(New Filter("OnsiteClnId", OperatorType.Equal, clinicId))
            End If

            If agencyId.Length > 0 Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
            End If

            Dim entity As FieldMappings
            entity = Mapping.OnSiteListItemMapping.GetMappings
            If showAllMembers Then
                entity.TableName = "V_ONSITE_ALLMEMBERS"
            Else
                entity.TableName = "V_ONSITE_OLDESTMEMBERS"
            End If

            ' Unlike Search, this call leaves DBHelper.RowstoReturn unchanged, so whatever limit
            ' is already set applies.
            DBHelper.Search(entity, pListItems, filters)

        Catch ex As Exception

            Throw ex  'the exception is displayed to the user.
        Finally
            'clean up
            filters = Nothing
            'only close connection if not in transactioin
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return pListItems
    End Function
#End Region

#Region " Transfer History "


    ''' <summary>
    ''' Returns transfer history rows matched by prefix on the ID and name fields, optionally
    ''' limited to an inclusive EffectiveDate range.
    ''' </summary>
    Public Function GetXferHistory(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String) As XferHistoryListItems
        Dim pListItems As New XferHistoryListItems
        Dim filters As Filters

        filters = New Filters
        Try

            ' At least one of the six arguments must be non-empty, and as elsewhere none may be
            ' Nothing.
            If stateWicId.Length = 0 _
                And lastName.Length = 0 And firstName.Length = 0 _
                And middleInitial.Length = 0 And fromDate.Length = 0 _
                And toDate.Length = 0 Then

                Throw New Exception("No search criteria")

            End If

            If stateWicId.Length > 0 Then
                filters.Add(New Filter("StateWicId", OperatorType.BeginsWith, stateWicId & "%"))

            End If
            If firstName.Length > 0 Then
                filters.Add(New Filter("FirstName", OperatorType.BeginsWith, firstName & "%"))
            End If
            If lastName.Length > 0 Then
                filters.Add(New Filter("LastName", OperatorType.BeginsWith, lastName & "%"))
            End If
            ' Here the middle initial is a prefix match, while Search compares it exactly.
            If middleInitial.Length > 0 Then
                filters.Add(New Filter("MiddleInitial", OperatorType.BeginsWith, middleInitial & "%"))
            End If
            ' A trimmed date of "//" counts as blank. Both dates must be given together, both must
            ' parse, and from must not be later than to. For from "1/1/2020" and to "12/31/2019"
            ' the search stops with the range error, while equal dates are accepted.
            If fromDate.Length > 0 And toDate.Length > 0 And fromDate.Trim <> "//" And toDate.Trim <> "//" Then
                If IsDate(fromDate) And IsDate(toDate) Then
                    Dim fdt As Date = CDate(fromDate.Trim)
                    Dim tdt As Date = CDate(toDate.Trim)
                    If fdt <= tdt Then
                        filters.Add(New Filter("EffectiveDate", OperatorType.GreaterEqualThan, fdt))
                        filters.Add(New Filter("EffectiveDate", OperatorType.LessEqualThan, tdt))
                    Else
                        Throw New Exception("Start Date range is more than the end date range")
                    End If
                Else
                    Throw New Exception("Invalid date specified. Operation cancelled.")
                End If

            ElseIf fromDate.Length > 0 And fromDate.Trim <> "//" And (toDate.Length = 0 Or toDate.Trim = "//") Then
                ' A lone start or end date is rejected rather than treated as an open-ended range.
                Throw New Exception("Start date range without End date range")
            ElseIf toDate.Length > 0 And toDate.Trim <> "//" And (fromDate.Length = 0 Or fromDate.Trim = "//") Then
                Throw New Exception("End date range without Start date range")
            End If

            DBHelper.Search(Mapping.XferHistoryListItemMapping.GetMappings, pListItems, filters)

        Catch ex As Exception

            Throw ex  'the exception is displayed to the user.
        Finally
            'clean up
            filters = Nothing
            'only close connection if not in transactioin
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return pListItems
    End Function
#End Region

#Region "Clear OnSite"

    ''' <summary>
    ''' Purpose:  Sets ONPREMISESDTTM to null for all members of the 
    ''' same Agency and Clinic.
    ''' </summary>
    Public Sub ClearOnSiteList(ByVal agencyId As String, ByVal clinicId As String)

        Try

            ' The on-site clinic key is the agency and clinic joined by a hyphen, so agency "012"
            ' with clinic "03" updates rows whose ONSITECLNID is "012-03".
            Dim tOnsiteClnId As String = agencyId & "-" & clinicId

            Dim sb As New System.Text.StringBuilder
            sb.Append(" UPDATE dbo.MEMBER ")
            sb.Append(" SET ONPREMISESDTTM= null")
            ' Single quotes in the key are doubled so the value stays inside the SQL string
            ' literal; a key of a'b is written as 'a''b'.
            sb.Append(" WHERE ONSITECLNID = '" & tOnsiteClnId.Replace("'", "''") & "'")

            ' All matching MEMBER rows are updated in one statement. The call's result is not
            ' checked, so a key that matches no rows completes without error.
            DBHelper.ExecuteNonQuery(sb.ToString)

        Catch ex As Exception

            Throw ex  'the exception is displayed to the user.
        Finally
            'only close connection if not in transactioin
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
#End Region

#Region " Search for Duplicates "
    ''' <summary>
    ''' Minimum search criteria: LastName, FirstName or a valid DateOfBirth
    ''' </summary>
    Public Function SearchForDuplicates(ByVal lastName As String, ByVal firstName As String, ByVal dateOfBirth As String) As ParticipantListItems
        Dim pListItems As New ParticipantListItems

        Try

            ' Date of birth counts as a criterion only if IsDate accepts it. ("", "", "not a
            ' date") fails here with the no-criteria message, while ("Smith", "", "not a date")
            ' passes and Search then raises the invalid date of birth error.
            If lastName.Length = 0 And firstName.Length = 0 And Not IsDate(dateOfBirth) Then

                Throw New Exception("No criteria specified. Operation cancelled.")

            End If

            ' Runs as a statewide search on names and date of birth only, with no agency, clinic,
            ' ID, SSN or PAN filters.
            pListItems = Search(ParticipantSearchTypeEnum.pstStatewide, "", "", "", "", lastName, firstName, "", dateOfBirth, "", "", "", "", "", "")

        Catch ex As Exception

            Throw (ex) 'the exception is displayed to the user.
        End Try

        Return pListItems
    End Function

#End Region

End Class
