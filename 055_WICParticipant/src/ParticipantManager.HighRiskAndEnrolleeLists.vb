' Builds participant report lists (high-risk, referrals, referring agencies, insurance, enrollees,
' waiting priorities, household members, addresses) and saves risk factors for a participant. Data
' arrives by three routes: a SQL template read from a view with placeholders filled in, a stored
' procedure run through a SqlCommand, or DBHelper.Search driven by a mapping and a tree of
' Filters. All read methods share the DBHelper connection and its transaction state, and their
' Finally blocks close that connection or hand it to DBUtil.Close, so a caller with an open
' transaction keeps its connection. SaveRiskFactors relies on a fixed order: pseudo certification,
' reload, add factors, then gather certification risk factor items.
Imports Wic.Common
Imports System.Data.SqlClient
Imports Wic.Common.DBUtil
Imports WIC.Participant.Mapping

Partial Public Class ParticipantManager : Inherits Wic.Common.BusinessManagerBase

#Region "Constants"

#End Region

    ''' <summary>
    ''' Runs the stored SQL template once per clinic and maps each returned row onto a
    ''' NonApointmentHighRiskListItem, appending every row from every clinic to one list in the
    ''' order the clinics were given.
    ''' </summary>
    Public Function GetNonAppointmentHighRiskParticipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As NonApointmentHighRiskListItems

        Dim clnIds() As String
        Dim nonParticipantList As NonApointmentHighRiskListItems = New NonApointmentHighRiskListItems
        Dim nonListItem As NonApointmentHighRiskListItem
        Dim clinId As String = String.Empty
        Dim clnCount As Integer = 0

        Try

            Dim lsSql As String

            ' InStr returns a 1-based position, so any comma sends the call down the per-clinic
            ' loop. Example: "10,12" runs the template twice, first with 10 and then with 12, and
            ' both result sets end up in the same list. Pieces are used exactly as split, without
            ' trimming.
            If InStr(clinicIds, ",") > 0 Then

                'split and fetch multiple clinic id

                clnIds = clinicIds.Split(",")
                ' UBound gives the last index, so the loop visits every piece, including an empty
                ' one left by a trailing comma.
                For clnCount = 0 To UBound(clnIds)

                    ' The template is read again on each pass because Replace removes the
                    ' placeholders, so the text filled in for one clinic could not be reused for
                    ' the next.
                    lsSql = DBHelper.ExecuteScalar("select SQLTEXT1 from V_PARTICIPANT_HIGHRISK")
                    ' If(agencyId, "") turns Nothing into an empty string before Replace is
                    ' called, and doubling single quotes keeps a quote inside the value part of a
                    ' SQL string literal.
                    lsSql = lsSql.Replace("{AGENCYID}", If(agencyId, "").Replace("'", "''"))
                    lsSql = lsSql.Replace("{CLINICID}", clnIds(clnCount).Replace("'", "''"))
                    ' Only the first table of the result set is read; any further tables are
                    ' ignored.
                    Dim dsHighRisk As DataSet = DBHelper.ExecuteDataSet(lsSql)
                    Dim dt As DataTable = dsHighRisk.Tables(0)
                    Dim iCount As Integer = 0
                    For Each dr As DataRow In dt.Rows
                        ' default objects for each iteration
                        nonListItem = New NonApointmentHighRiskListItem
                        ' Each column is copied only when it is not DBNull, so a null column
                        ' leaves the matching property at its default value instead of failing the
                        ' assignment.
                        If dr("MEMBERNAME") IsNot DBNull.Value Then
                            nonListItem.ParticipantName = dr("MEMBERNAME")
                        End If
                        If dr("DATEOFBIRTH") IsNot DBNull.Value Then
                            nonListItem.DOB = dr("DATEOFBIRTH")
                        End If
                        If dr("PHONENUMBER") IsNot DBNull.Value Then
                            nonListItem.PhoneNumber = dr("PHONENUMBER")
                        End If
                        If dr("STATEWICID") IsNot DBNull.Value Then
                            nonListItem.StateWicID = dr("STATEWICID")
                        End If
                        If dr("HIGHRISKREASON") IsNot DBNull.Value Then
                            nonListItem.HighRiskReason = dr("HIGHRISKREASON")
                        End If
                        If dr("MAILADDRESS") IsNot DBNull.Value Then
                            nonListItem.MailAddress = dr("MAILADDRESS")
                        End If
                        If dr("MAILCITY") IsNot DBNull.Value Then
                            nonListItem.MailCity = dr("MAILCITY")
                        End If
                        If dr("MAILSTATE") IsNot DBNull.Value Then
                            nonListItem.MailState = dr("MAILSTATE")
                        End If
                        If dr("ZIPCODE") IsNot DBNull.Value Then
                            nonListItem.MailZip = dr("ZIPCODE")
                        End If
                        If dr("LastAppointmentDate") IsNot DBNull.Value Then
                            nonListItem.AppointmentDate = dr("LastAppointmentDate")
                        End If
                        If dr("CERTENDDATE") IsNot DBNull.Value Then
                            nonListItem.CertEndDate = dr("CERTENDDATE")
                        End If
                        If dr("CERTEFFECTIVEDATE") IsNot DBNull.Value Then
                            nonListItem.CertEffectiveDate = dr("CERTEFFECTIVEDATE")
                        End If
                        If dr("WICSTATUS") IsNot DBNull.Value Then
                            ' The WICSTATUS column is what fills the WicCategory property.
                            nonListItem.WicCategory = dr("WICSTATUS")
                        End If
                        If dr("AGENCYID") IsNot DBNull.Value Then
                            nonListItem.AgencyID = dr("AGENCYID")
                        End If
                        ' NAME holds the agency name, kept apart from SERVICESITENAME, which fills
                        ' ClinicName below.
                        If dr("NAME") IsNot DBNull.Value Then
                            nonListItem.AgencyName = dr("NAME")
                        End If
                        If dr("CLINICID") IsNot DBNull.Value Then
                            nonListItem.ClinicID = dr("CLINICID")
                        End If
                        If dr("SERVICESITENAME") IsNot DBNull.Value Then
                            nonListItem.ClinicName = dr("SERVICESITENAME")
                        End If
                        nonParticipantList.Add(nonListItem)
                    Next

                Next
            Else
                ' With no comma the whole clinicIds string is one clinic; a Nothing value becomes
                ' an empty string, so the placeholder is still replaced.
                lsSql = DBHelper.ExecuteScalar("select SQLTEXT1 from V_PARTICIPANT_HIGHRISK")
                lsSql = lsSql.Replace("{AGENCYID}", If(agencyId, "").Replace("'", "''"))
                lsSql = lsSql.Replace("{CLINICID}", If(clinicIds, "").Replace("'", "''"))
                Dim dsHighRisk As DataSet = DBHelper.ExecuteDataSet(lsSql)
                Dim dt As DataTable = dsHighRisk.Tables(0)
                Dim iCount As Integer = 0
                For Each dr As DataRow In dt.Rows
                    ' default objects for each iteration
                    nonListItem = New NonApointmentHighRiskListItem
                    If dr("MEMBERNAME") IsNot DBNull.Value Then
                        nonListItem.ParticipantName = dr("MEMBERNAME")
                    End If
                    If dr("DATEOFBIRTH") IsNot DBNull.Value Then
                        nonListItem.DOB = dr("DATEOFBIRTH")
                    End If
                    If dr("PHONENUMBER") IsNot DBNull.Value Then
                        nonListItem.PhoneNumber = dr("PHONENUMBER")
                    End If
                    If dr("STATEWICID") IsNot DBNull.Value Then
                        nonListItem.StateWicID = dr("STATEWICID")
                    End If
                    If dr("HIGHRISKREASON") IsNot DBNull.Value Then
                        nonListItem.HighRiskReason = dr("HIGHRISKREASON")
                    End If
                    If dr("MAILADDRESS") IsNot DBNull.Value Then
                        nonListItem.MailAddress = dr("MAILADDRESS")
                    End If
                    If dr("MAILCITY") IsNot DBNull.Value Then
                        nonListItem.MailCity = dr("MAILCITY")
                    End If
                    If dr("MAILSTATE") IsNot DBNull.Value Then
                        nonListItem.MailState = dr("MAILSTATE")
                    End If
                    If dr("ZIPCODE") IsNot DBNull.Value Then
                        nonListItem.MailZip = dr("ZIPCODE")
                    End If
                    If dr("LastAppointmentDate") IsNot DBNull.Value Then
                        nonListItem.AppointmentDate = dr("LastAppointmentDate")
                    End If
                    If dr("CERTENDDATE") IsNot DBNull.Value Then
                        nonListItem.CertEndDate = dr("CERTENDDATE")
                    End If
                    If dr("CERTEFFECTIVEDATE") IsNot DBNull.Value Then
                        nonListItem.CertEffectiveDate = dr("CERTEFFECTIVEDATE")
                    End If
                    If dr("WICSTATUS") IsNot DBNull.Value Then
                        nonListItem.WicCategory = dr("WICSTATUS")
                    End If
                    If dr("AGENCYID") IsNot DBNull.Value Then
                        nonListItem.AgencyID = dr("AGENCYID")
                    End If
                    If dr("NAME") IsNot DBNull.Value Then
                        nonListItem.AgencyName = dr("NAME")
                    End If
                    If dr("CLINICID") IsNot DBNull.Value Then
                        nonListItem.ClinicID = dr("CLINICID")
                    End If
                    If dr("SERVICESITENAME") IsNot DBNull.Value Then
                        nonListItem.ClinicName = dr("SERVICESITENAME")
                    End If
                    nonParticipantList.Add(nonListItem)
                Next
            End If


            ' The list is returned even when no rows matched, so callers get an empty collection
            ' rather than Nothing.
            Return nonParticipantList

        Catch ex As System.Exception

            ' A bare Throw rethrows the same exception with its stack trace; the Finally block
            ' still runs first.
            Throw

        Finally

            ' The connection is closed only when no transaction is open, because closing it
            ' mid-transaction would end the caller's unit of work; this runs on both the return
            ' and the error path.
            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Validates the agency and clinic arguments, builds an agency + clinic group + referral-date
    ''' filter tree, and lets DBHelper.Search fill the list through the WicReferralListItem mapping.
    ''' </summary>
    Public Function GetWicReferrals(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date) As WicReferralListItems

        Dim clnIds() As String
        Dim wicReferralList As WicReferralListItems = New WicReferralListItems
        Dim participantFilters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            ' Agency is checked before clinics, so when both are empty only the agency message is
            ' raised. A Nothing argument fails on .Length before either message is built.
            If agencyId.Length = 0 Then
                Throw New System.Exception("AgencyId code  is required. Operation cancelled.")
            ElseIf clinicIds.Length = 0 Then
                Throw New System.Exception("ClinicId is required. Operation cancelled.")
            End If
            'if clinics are passed in as a string, parse it to an array to include in the array.
            clnIds = clinicIds.Split(",")
            ' The agency test is the first term of the top-level filter list; every later term is
            ' joined to it with And.
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(agencyId)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' The clinic tests are joined with Or in their own group, which joins the agency and
            ' date conditions as one And term. Example: "1,2" gives AgencyId = a And (ClinicId = 1 Or ClinicId = 2).
            Dim clinicFilters As New DRALENIA.BPDS.DataAccess.Filters
            For clnCount As Integer = 0 To clnIds.Length - 1
                If clnCount = 0 Then
                    clinicFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(clnIds(clnCount).ToString)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                Else
                    clinicFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(clnIds(clnCount).ToString)), DRALENIA.BPDS.DataAccess.ComparerType.Or)
                End If
            Next
            participantFilters.Add(clinicFilters, DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' Both date bounds use inclusive operators, so a referral dated exactly on startDate
            ' or endDate is included; for 1/1 to 1/31 both end days count.
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReferralDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanEqualTo, CObj(startDate)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReferralDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanEqualTo, CObj(endDate)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' Search fills wicReferralList in place, and the same instance is returned.
            DBHelper.Search(WicReferralListItemMapping.GetMappings(), wicReferralList, participantFilters)

            Return wicReferralList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Same shape as GetWicReferrals, but the date range is applied to ApplicationDate and the rows
    ''' are mapped through ReferringAgencyListItemMapping.
    ''' </summary>
    Public Function GetReferringAgencies(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date) As Wic.Participant.ReferringAgencyListItems
        Dim clnIds() As String
        Dim wicReferralList As ReferringAgencyListItems = New ReferringAgencyListItems
        Dim participantFilters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            If agencyId.Length = 0 Then
                Throw New System.Exception("AgencyId code  is required. Operation cancelled.")
            ElseIf clinicIds.Length = 0 Then
                Throw New System.Exception("ClinicId is required. Operation cancelled.")
            End If
            'if clinics are passed in as a string, parse it to an array to include in the array.
            clnIds = clinicIds.Split(",")
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(agencyId)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            Dim clinicFilters As New DRALENIA.BPDS.DataAccess.Filters
            ' Each comma piece becomes one ClinicId test, grouped the same way as in
            ' GetWicReferrals; a single clinic such as "7" gives a group holding only ClinicId =
            ' 7.
            For clnCount As Integer = 0 To clnIds.Length - 1
                If clnCount = 0 Then
                    clinicFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(clnIds(clnCount).ToString)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                Else
                    clinicFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(clnIds(clnCount).ToString)), DRALENIA.BPDS.DataAccess.ComparerType.Or)
                End If
            Next
            If clinicFilters.Count > 0 Then 'clinics may be empty,
                participantFilters.Add(clinicFilters, DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If
            ' Inclusive bounds on ApplicationDate: an application dated on either end day is
            ' included.
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ApplicationDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanEqualTo, CObj(startDate)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ApplicationDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanEqualTo, CObj(endDate)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(ReferringAgencyListItemMapping.GetMappings(), wicReferralList, participantFilters)

            Return wicReferralList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Calls dbo.uspGetHighRiskParticipants with the clinic list, agency, month and year, then
    ''' copies every column of every returned row onto a ParticipantHighRiskListItem.
    ''' </summary>
    Public Function GetHighRiskParticipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As ParticipantHighRiskListItems

        Dim command As SqlCommand = Nothing
        Dim participantList As ParticipantHighRiskListItems
        participantList = New ParticipantHighRiskListItems
        Dim pptHighListItem As ParticipantHighRiskListItem
        Dim clinId As String = String.Empty

        Try

            command = New SqlCommand("dbo.uspGetHighRiskParticipants")
            command.CommandType = CommandType.StoredProcedure
            ' The clinic string is passed whole, commas included, so the procedure itself decides
            ' how several clinics are split.
            command.Parameters.Add("@pServiceSiteIds", SqlDbType.VarChar).Value = CObj(clinicIds)
            ' The parameter is declared with size 3, so ADO.NET sends no more than 3 characters of
            ' agencyId.
            command.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = CObj(agencyId)
            command.Parameters.Add("@pSelectedMonth", SqlDbType.Int).Value = SelectedMonth
            command.Parameters.Add("@pSelectedYear", SqlDbType.Int).Value = SelectedYear
            ' When DBHelper has a transaction open, the command must be enlisted in it; SqlCommand
            ' refuses to run on a connection with a pending local transaction otherwise.
            If DBHelper.inTransaction Then
                command.Transaction = DBHelper.Transaction
            End If
            ' The command runs on DBHelper's shared connection rather than a new one, which is
            ' what lets it join the transaction above.
            Dim participantsDS As DataSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
            Dim dtParticipantsData As DataTable = participantsDS.Tables(0)
            Dim iCount As Integer = 0
            For Each dr As DataRow In dtParticipantsData.Rows
                pptHighListItem = New ParticipantHighRiskListItem
                ' Columns are copied without DBNull checks, so each row value must convert to the
                ' type of its property.
                pptHighListItem.ParticipantName = dr("MEMBERNAME")
                pptHighListItem.WicCategory = dr("AGENCYID")
                pptHighListItem.DOB = dr("DATEOFBIRTH")
                pptHighListItem.PhoneNumber = dr("PHONENUMBER")
                pptHighListItem.StateWicID = dr("STATEWICID")
                pptHighListItem.HighRiskReason = dr("HIGHRISKREASON")
                pptHighListItem.AppointmentTime = dr("APPOINTMENTTIME")
                ' The DESCRIPTION column fills NextAppointment.
                pptHighListItem.NextAppointment = dr("DESCRIPTION")
                pptHighListItem.MailAddress = dr("MAILADDRESS")
                pptHighListItem.MailCity = dr("MAILCITY")
                pptHighListItem.MailState = dr("MailSTATE")
                pptHighListItem.MailZip = dr("ZIPCODE")
                pptHighListItem.AgencyID = dr("AGENCYID")
                pptHighListItem.AgencyName = dr("NAME")
                pptHighListItem.ClinicID = dr("CLINICID")
                pptHighListItem.ClinicName = dr("SERVICESITENAME")
                pptHighListItem.AppointmentDate = dr("APPOINTMENTDATE")
                ' This assignment replaces the AGENCYID value given to WicCategory earlier in the
                ' loop, so WicCategory ends up holding WicStatus.
                pptHighListItem.WicCategory = dr("WicStatus")
                participantList.Add(pptHighListItem)
            Next


            Return participantList

        Catch ex As System.Exception

            ' Unlike the Search-based methods, the error path hands DBHelper to DBUtil.Rollback
            ' before the exception is rethrown.
            DBUtil.Rollback(DBHelper)
            Throw

        Finally

            ' Cleanup goes through DBUtil.Close instead of the inline transaction check used
            ' elsewhere, and the command is disposed only if it was created before any failure.
            DBUtil.Close(DBHelper)

            If command IsNot Nothing Then
                command.Dispose()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Requires agency, clinics and counties, then filters by agency And any listed clinic And any
    ''' listed county, and fills the list through ParticipantInsuranceListItemMapping.
    ''' </summary>
    Public Function GetParticipantInsurances(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String) As ParticipantInsuranceListItems

        Dim clnIds() As String
        Dim countyIds() As String
        Dim participantList As ParticipantInsuranceListItems = New ParticipantInsuranceListItems
        Dim participantFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            If agencyId.Length = 0 Then
                Throw New System.Exception("AgencyId code  is required. Operation cancelled.")
            ElseIf clinicIds.Length = 0 Then
                Throw New System.Exception("ClinicId is required. Operation cancelled.")
            End If

            'if clinics are passed in as a string, parse it to an array to include in the array.
            clnIds = clinicIds.Split(",")
            participantFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(agencyId)), DRALENIA.BPDS.DataAccess.ComparerType.And)

            ' The county check comes after the clinics are split and the agency filter is added,
            ' but it still throws before any query runs.
            If countys.Length = 0 Then
                Throw New System.Exception("countys is required. Operation cancelled.")
            End If
            countyIds = countys.Split(",")
            Dim clinicFilters As New DRALENIA.BPDS.DataAccess.Filters
            For clnCount As Integer = 0 To clnIds.Length - 1
                If clnCount = 0 Then
                    clinicFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(clnIds(clnCount).ToString)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                Else
                    clinicFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(clnIds(clnCount).ToString)), DRALENIA.BPDS.DataAccess.ComparerType.Or)
                End If
            Next
            If clinicFilters.Count > 0 Then 'clinics may be empty, which is empty
                participantFilters.Add(clinicFilters, DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If
            Dim countyFilters As New DRALENIA.BPDS.DataAccess.Filters
            For countyCount As Integer = 0 To countyIds.Length - 1
                If countyCount = 0 Then
                    ' County pieces are trimmed, while clinic pieces are not. Example: "Adams,
                    ' Brown" gives County = "Adams" Or County = "Brown".
                    countyFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("County", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(countyIds(countyCount).ToString.Trim)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                Else
                    countyFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("County", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(countyIds(countyCount).ToString.Trim)), DRALENIA.BPDS.DataAccess.ComparerType.Or)
                End If
            Next
            ' The county group is added without a count check; Split on a non-empty string always
            ' yields at least one piece, so it always holds at least one test here.
            participantFilters.Add(countyFilters, DRALENIA.BPDS.DataAccess.ComparerType.And)

            DBHelper.Search(ParticipantInsuranceListItemMapping.GetMappings(), participantList, participantFilters)

            Return participantList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Creates a pseudo certification when the member carries a certification id, reloads the
    ''' participant, adds its risk factors, and then rebuilds the combined certification risk factor
    ''' list.
    ''' </summary>
    Public Function SaveRiskFactors(ByVal Participant As Participant) As Participant
        ' The VB comparison with Nothing tests against the type's default value, so a default or
        ' unset CertificationId skips the pseudo certification and the reload.
        If Participant.Member.CertificationId <> Nothing Then
            CreatePsuedoCertification(Participant.Member.CertificationId,
                                      Participant.Certification.WicStatusCode,
                                      Participant.StateWicId,
                                      Participant.Member.DateOfBirth,
                                      "",
                                      "",
                                      True,
                                      Participant.Member.InvokedByCGS,
                                      False,
                                      -1)
            ' From here on Participant is the freshly loaded object for the same StateWicId, and
            ' that object is what the method returns.
            Participant = GetParticipant(Participant.StateWicId)
        End If

        ' Risk factors are added only after any pseudo certification exists and the reload has
        ' finished, so they are attached to the reloaded participant.
        AddRiskFactors(Participant)


        Dim oCertification As Certification
        ' The combined list is rebuilt only when the call did not come through CGS; otherwise
        ' CertRiskFactorListItems is left exactly as it was loaded.
        If Participant.Member.InvokedByCGS = False Then
            If Participant.Certifications.Count > 0 Then
                ' A new list replaces any earlier one, so repeated saves do not pile up duplicate
                ' items. Example: two certifications with 3 items each give 6 items, in
                ' certification order.
                Participant.CertRiskFactorListItems = New CertRiskFactorListItems
                For Each oCertification In Participant.Certifications
                    Dim certRiskFactorsListItems As Wic.Participant.CertRiskFactorListItems = GetCertRiskFactorsListItems(oCertification.CertificationId)
                    ' A lookup that returns Nothing or an empty list adds nothing for that
                    ' certification.
                    If certRiskFactorsListItems IsNot Nothing _
                    AndAlso certRiskFactorsListItems.Count > 0 Then
                        Participant.CertRiskFactorListItems.AddRange(certRiskFactorsListItems)
                    End If
                Next
            End If
        End If

        Return Participant
    End Function

    ''' <summary>
    ''' Requires a state and optionally narrows by county, then fills the enrollee list through
    ''' EnrolleesListItemMapping.
    ''' </summary>
    Public Function GetEnrollees(ByVal state As String, ByVal countys As String) As EnrolleesListItems

        Dim enleesList As EnrolleesListItems = New EnrolleesListItems
        Dim enleesListFiltersList As New DRALENIA.BPDS.DataAccess.Filters

        Try
            If state.Length = 0 Then
                Throw New System.Exception("State Selection is required, Operation Cancelled")
            End If

            enleesListFiltersList.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(state)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' The county string is compared as one whole value and is not split, so "Adams,Brown"
            ' matches only a county stored with exactly that text. An empty string leaves the
            ' county unfiltered.
            If countys.Length > 0 Then
                enleesListFiltersList.Add(New DRALENIA.BPDS.DataAccess.Filter("County", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(countys)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If

            DBHelper.Search(EnrolleesListItemMapping.GetMappings(), enleesList, enleesListFiltersList)

            Return enleesList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Search runs with no filters, so every row the mapping covers is returned.
    ''' </summary>
    Public Function GetWaitingPriorities() As WaitingPriorityListItems

        Dim waitingPrioritiesList As WaitingPriorityListItems = New WaitingPriorityListItems
        Try
            DBHelper.Search(WaitingPriorityListItemMapping.GetMappings(), waitingPrioritiesList)

            Return waitingPrioritiesList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the members of one household; an empty householdId is rejected before any query
    ''' runs.
    ''' </summary>
    Public Function GetMemberListItems(ByVal householdId As String) As MemberListItems

        Dim memberFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim memberList As MemberListItems = New MemberListItems
        memberFilters = New DRALENIA.BPDS.DataAccess.Filters

        Try
            If householdId.Length = 0 Then
                Throw New System.Exception("HouseholdId code  is required. Operation cancelled.")
            End If

            memberFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HouseholdId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CObj(householdId)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(MemberListItemMapping.GetMappings(), memberList, memberFilters)

            Return memberList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    Public Function GetMemberAddress(ByVal stateWicIds() As String) As MemberAddressInfoListItems

        Dim addressFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim addressList As MemberAddressInfoListItems = New MemberAddressInfoListItems

        Try
            ' The whole array is passed as a single value to an In test, giving one condition that
            ' matches any listed StateWicId rather than one filter per id.
            addressFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateWicId", DRALENIA.BPDS.DataAccess.OperatorType.[In], CObj(stateWicIds)), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(MemberAddressInfoListItemMapping.GetMappings(), addressList, addressFilters)

            Return addressList

        Catch ex As System.Exception

            Throw

        Finally

            If DBHelper.inTransaction = False _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

End Class
