' Reads and writes referral, investigation, delayed blood-work and caseload data through the
' shared DBHelper. Most reads build a Filters collection and pass it with a mapping to
' DBHelper.Search, which fills a typed collection. GetReferralItems instead runs a hand-built
' UNION query and maps each row itself, and GetVenaContacts translates a DataSet obtained from
' NutritionAssessmentManager. The methods that use DBHelper directly, apart from GetVenaContacts,
' close its connection in a Finally block, and all of those except SaveClinicCaseLoad leave it
' open while DBHelper reports a transaction. The two caseload saves wrap their pair of saves in
' one transaction and roll back on any failure.
Imports WIC.Participant.Mapping
Imports WIC.ParticipantUtil
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.typeOfWIC
Imports WIC.Participant.currentPregnancy
Imports WIC.CaseloadMgmt
Imports WIC.CaseloadMgmt.Mapping
Imports DRALENIA.BPDS.Windows
Imports WIC.Exceptions
Imports WIC.Participant.Client
Imports WIC.Common
Imports WIC.Participant.AddressSearch
Imports WIC.FoodInstruments
Imports WIC.PrineTix
Imports WIC.Participant.WIV

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase
#Region "Participant Referral"

    'Get the referral and return a ArrayList object.
    Public Function GetReferralItems(ByVal agencyId As String, ByVal serviceSiteId As String) As ReferralItems
        Try
            Dim referralItems As New ReferralItems
            ' The query runs only when both ids are non-empty, because And needs both comparisons
            ' to be True. Nothing also compares equal to String.Empty in VB, so a Nothing id takes
            ' the unfiltered branch as well.
            If agencyId <> String.Empty And serviceSiteId <> String.Empty Then
                Dim ds As New DataSet
                'Get clinic level programs
                'Get agency level programs
                'Get state level programs
                Dim sqlSelect As New System.Text.StringBuilder
                ' The three SELECTs gather clinic-level rows for this agency and service site,
                ' agency-level 'A' rows for the agency, and state-level 'S' rows for everyone.
                ' UNION also drops rows that are identical across the parts. Each single quote in
                ' an id is doubled so the value stays inside its SQL literal, e.g. O'X becomes
                ' O''X.
                sqlSelect.Append("select * from V_REFERRAL_ITEMS where AgencyId='" + agencyId.Replace("'", "''") + "' and CliniServiceSiteId ='" + serviceSiteId.Replace("'", "''") + "'" + vbCrLf)
                sqlSelect.Append("UNION" + vbCrLf)
                sqlSelect.Append("select * from V_REFERRAL_ITEMS  where ProgramLevel='A' and AgencyId ='" + agencyId.Replace("'", "''") + "'" + vbCrLf)
                sqlSelect.Append("UNION" + vbCrLf)
                sqlSelect.Append("select * from V_REFERRAL_ITEMS where ProgramLevel='S'" + vbCrLf)

                ds = DBHelper.ExecuteDataSet(sqlSelect.ToString)
                If Not ds Is Nothing Then
                    ' The row count is used as a Boolean, so any non-zero count is True. Zero rows
                    ' skip the loop and return an empty collection.
                    If ds.Tables(0).Rows.Count Then
                        Dim table As DataTable = ds.Tables(0)
                        For Each row As DataRow In table.Rows
                            Dim referralItem As New ReferralItem
                            ' Null columns become String.Empty for text fields and 0 for id
                            ' fields, so callers never see DBNull on a ReferralItem.
                            referralItem.ProgramName = IIf((row("ProgramName") Is DBNull.Value), String.Empty, row("ProgramName"))
                            referralItem.ProgramLevel = IIf(row("ProgramLevel") Is DBNull.Value, String.Empty, row("ProgramLevel"))
                            referralItem.StateProgramId = IIf(row("StateProgramId") Is DBNull.Value, 0, row("StateProgramId"))
                            referralItem.AgencyProgramId = IIf(row("AgencyProgramId") Is DBNull.Value, 0, row("AgencyProgramId"))
                            referralItem.ClinicProgramId = IIf(row("ClinicProgramId") Is DBNull.Value, 0, row("ClinicProgramId"))
                            referralItem.OrganizationId = IIf(row("OrganizationId") Is DBNull.Value, 0, row("OrganizationId"))
                            referralItem.OrganizationName = IIf(row("OrganizationName") Is DBNull.Value, String.Empty, row("OrganizationName"))
                            referralItem.OrganizationAddress1 = IIf(row("OrganizationAddress1") Is DBNull.Value, String.Empty, row("OrganizationAddress1"))
                            referralItem.OrganizationAddress2 = IIf(row("OrganizationAddress2") Is DBNull.Value, String.Empty, row("OrganizationAddress2"))
                            referralItem.City = IIf(row("City") Is DBNull.Value, String.Empty, row("City"))
                            referralItem.StateCode = IIf(row("StateCd") Is DBNull.Value, String.Empty, row("StateCd"))
                            referralItem.ZipCode = IIf(row("ZipCode") Is DBNull.Value, String.Empty, row("ZipCode"))
                            referralItem.Telephone1 = IIf(row("Telephone1") Is DBNull.Value, String.Empty, row("Telephone1"))
                            referralItem.Telephone2 = IIf(row("Telephone2") Is DBNull.Value, String.Empty, row("Telephone2"))
                            referralItem.EmailAddress = IIf(row("EmailAddress") Is DBNull.Value, String.Empty, row("EmailAddress"))
                            ' Active is True only for the exact value "Y". Null, "N" or any other
                            ' value gives False.
                            If row("Active") Is DBNull.Value Then
                                referralItem.Active = False
                            Else
                                If row("Active") = "Y" Then
                                    referralItem.Active = True
                                Else
                                    referralItem.Active = False
                                End If
                            End If
                            referralItem.AgencyId = IIf(row("AgencyId") Is DBNull.Value, String.Empty, row("AgencyId"))
                            referralItem.ServiceSiteId = IIf(row("CliniServiceSiteId") Is DBNull.Value, String.Empty, row("CliniServiceSiteId"))
                            ' ProgramId takes the id that matches the row's level: the State value
                            ' uses StateProgramId, "A" uses AgencyProgramId and "C" uses
                            ' ClinicProgramId. Any other level leaves ProgramId as ReferralItem
                            ' initialises it.
                            If referralItem.ProgramLevel = State Then
                                referralItem.ProgramId = referralItem.StateProgramId
                            ElseIf referralItem.ProgramLevel = "A" Then
                                referralItem.ProgramId = referralItem.AgencyProgramId
                            ElseIf referralItem.ProgramLevel = "C" Then
                                referralItem.ProgramId = referralItem.ClinicProgramId
                            End If
                            referralItems.Add(referralItem)
                        Next
                    End If
                End If
            Else
                ' With an empty id there is no agency or site restriction, so every item the
                ' mapping returns is loaded.
                DBHelper.Search(ReferralItemMapping.GetMappings, referralItems)
            End If

            Return referralItems
        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace, and the Finally block still
            ' runs first.
            Throw
        Finally
            ' The connection is closed only when no transaction is active on DBHelper, so a
            ' caller's open transaction keeps the connection it is using.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetReferralPrograms(ByVal agencyId As String, ByVal serviceSiteId As String) As ReferralItems
        Try
            ' Gives exactly the result of GetReferralItems, including the unfiltered load when
            ' either id is empty.
            Return GetReferralItems(agencyId, serviceSiteId)
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function GetReferralContacts(ByVal stateWicId As String) As ReferralContactListItems
        Try
            Dim filters As New Filters
            ' Restricts the search to rows whose StateWicId equals the given value.
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])

            Dim referralContactListItems As New ReferralContactListItems
            DBHelper.Search(ReferralContactListItemMapping.GetMappings, referralContactListItems, filters)
            filters = Nothing
            Return referralContactListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ' The contacts are to be populated from the Nutrition Assessment table.
    Public Function GetVenaContacts(ByVal StateWicId As String) As NutritionAssessmentContacts
        Dim ds As DataSet = Nothing
        Try
            ' DBHelper is passed along, so the lookup uses this manager's data access object.
            ds = NutritionAssessmentManager.GetContacts(StateWicId, Nothing, Nothing, DBHelper)
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
                ' Only the first table is translated into NutritionAssessmentContact items. The
                ' return value is built before the Finally block disposes the DataSet.
                Return ObjectTranslator.toBusinessObjectCollection(ds.Tables(0), GetType(NutritionAssessmentContacts), GetType(NutritionAssessmentContact), Nothing)
            End If
        Finally
            ' This method disposes the DataSet but does not close DBHelper's connection.
            If Not ds Is Nothing Then ds.Dispose()
        End Try
        ' Reached when no DataSet or no tables came back, so the caller gets an empty collection
        ' instead of Nothing.
        Return New NutritionAssessmentContacts
    End Function

    Public Function GetOtherReferralContacts(ByVal stateWicId As String) As OtherProgramContacts
        Try
            Dim filters As New Filters
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])

            Dim otherProgramContacts As New OtherProgramContacts
            DBHelper.Search(OtherProgramContactMapping.GetMappings, otherProgramContacts, filters)
            filters = Nothing
            Return otherProgramContacts
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "InvestigationResults"

    Public Function GetInvestigationResults(ByVal StateWicId As String) As InvestigationResultListItems
        Dim investigationResultListItems As New InvestigationResultListItems
        Try
            Dim noParticipationMonths As Integer

            Dim filters As New Filters()
            ' The match is on StateWicId1 only. The next filter adds the ParticipationCYM
            ' condition with the TwelveMonths operator.
            filters.Add(New Filter("StateWicId1", OperatorType.Equal, StateWicId), ComparerType.[And])
            ' The local is declared without a value, so it keeps its default of 0 when passed
            ' to this filter.
            filters.Add(New Filter("ParticipationCYM", TwelveMonths, noParticipationMonths), ComparerType.[And])

            ' Search fills the collection in place, so the same instance created above is
            ' returned.
            DBHelper.Search(InvestigationResultListItemMapping.GetMappings, investigationResultListItems, filters)
            filters = Nothing

            Return investigationResultListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function SaveInvestigationCode(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String) As InvestigationResult

        Dim investigationResult As New InvestigationResult
        Try
            ' Both ids are set before Load, which reads the stored record into this object.
            ' Loading first means the Save below writes back the stored fields together with the
            ' new code.
            investigationResult.StateWicId1 = StateWicId1
            investigationResult.StateWicId2 = StateWicId2

            'get the investigation result
            DBHelper.Load(CType(investigationResult, BusinessObject))

            'update person's investigation result
            investigationResult.InvestigationCode = InvestigationCode

            'update the investigation result date
            If InvestigationCode <> "" Then
                ' A non-empty code stamps today's date. An empty code, or Nothing, which VB also
                ' treats as equal to "", clears the date to Nothing.
                investigationResult.InvestigationDate = Date.Today
            Else
                investigationResult.InvestigationDate = Nothing
            End If

            'Save person's new investigation result
            DBHelper.Save(investigationResult)
            ' Returns the object as it was saved, with the new code and date.
            Return investigationResult
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "Get Delayed Blood Work List"

    Public Function GetDelayedBloodWorkListItems(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String) As BloodWorkListItems
        Dim filters As New Filters
        Dim bloodWorkListItems As New BloodWorkListItems
        Try
            ' The agency is matched with InList even though a single id is passed. The clinics use
            ' the array of selected ids.
            filters.Add(New Filter("AgencyId", OperatorType.InList, selectedAgencyId), ComparerType.[And])
            ' Both conditions are joined with And, so a row must match the agency and one of the
            ' listed clinics.
            filters.Add(New Filter("ClinicId", OperatorType.InList, selectedClinicIds), ComparerType.[And])

            DBHelper.Search(BloodWorkListItemMapping.GetMappings, bloodWorkListItems, filters)
            Return bloodWorkListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region "Caseload Management"

    Public Function GetClientSummaryByServiceType(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As DateTime, ByVal toDate As DateTime) As ClientSummaryListItems
        Dim clientSummaryListItems As New ClientSummaryListItems
        Dim filters As New Filters
        Try
            ' Both bounds are inclusive. With fromDate on the 1st and toDate on the 31st, rows
            ' qualifying on either day are included.
            filters.Add(New Filter("QualifyingDate", OperatorType.GreaterThanOrEqual, fromDate), ComparerType.[And])
            filters.Add(New Filter("QualifyingDate", OperatorType.LessThanOrEqual, toDate), ComparerType.[And])
            filters.Add(New Filter("AgencyId", OperatorType.Equal, selectedAgencyId), ComparerType.[And])
            ' Only the agency uses Equal here. The service sites are matched against the selected
            ' clinic array.
            filters.Add(New Filter("ServiceSiteId", OperatorType.InList, selectedClinicIds), ComparerType.[And])

            DBHelper.Search(ClientSummaryListItemMapping.GetMappings, clientSummaryListItems, filters)
            ' The QualifyingDate sort runs last, so it sets the final order. The earlier
            ' ServiceSiteName order survives only among equal dates, and only if Sort keeps equal
            ' items in place.
            clientSummaryListItems.Sort("ServiceSiteName", SortDirection.Ascending)
            clientSummaryListItems.Sort("QualifyingDate", SortDirection.Ascending)

            Return clientSummaryListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetAgencyCaseLoadListItems(ByVal AgencyId As String) As AgencyCaseLoadListItems
        Dim filters As New Filters
        Dim agencyCaseLoadListItems As New AgencyCaseLoadListItems
        Try
            ' An empty or Nothing AgencyId returns every row the mapping yields.
            If AgencyId = String.Empty Then
                DBHelper.Search(AgencyCaseLoadListItemMapping.GetMappings, agencyCaseLoadListItems)
            Else
                filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.[And])
                DBHelper.Search(AgencyCaseLoadListItemMapping.GetMappings, agencyCaseLoadListItems, filters)
            End If

            Return agencyCaseLoadListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetClinicCaseLoadListItems(ByVal ClinicId As String, ByVal AgencyId As String) As ClinicCaseLoadListItems
        Dim filters As New Filters
        Dim clinicCaseLoadListItems As New ClinicCaseLoadListItems
        Try
            ' An empty ClinicId skips all filtering, so AgencyId is ignored and every clinic's
            ' rows are returned.
            If ClinicId = String.Empty Then
                DBHelper.Search(ClinicCaseLoadListItemMapping.GetMappings, clinicCaseLoadListItems)
            Else
                ' With a ClinicId, both the service site and the agency must match.
                filters.Add(New Filter("ServicesiteId", OperatorType.Equal, ClinicId), ComparerType.[And])
                filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.[And])
                DBHelper.Search(ClinicCaseLoadListItemMapping.GetMappings, clinicCaseLoadListItems, filters)
            End If

            Return clinicCaseLoadListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetAgencyCaseLoad(ByVal AgencyId As String) As AgencyCaseLoad
        Dim agencycaseload As New AgencyCaseLoad
        Dim statusAgencyCaseLoads As New StatusAssignedCaseLoads
        Dim assignedAgencyCaseLoads As New AssignedCaseLoads
        Dim filters As New Filters
        Try
            ' Assigned caseload rows are fetched first for this agency.
            filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.[And])
            DBHelper.Search(AssignedCaseLoadMapping.GetMappings, assignedAgencyCaseLoads, filters)
            If assignedAgencyCaseLoads.Count > 0 Then
                ' Only the first matching row is kept. With no rows, AssignedCaseLoad stays as the
                ' new AgencyCaseLoad set it.
                agencycaseload.AssignedCaseLoad = assignedAgencyCaseLoads(0)
            End If

            ' The same Filters object is reused and the AgencyId condition added again. Both
            ' conditions compare the same value joined with And, so the status search still
            ' selects only this agency.
            filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.[And])
            DBHelper.Search(StatusAssignedCaseLoadMapping.GetMappings, statusAgencyCaseLoads, filters)
            If statusAgencyCaseLoads.Count > 0 Then
                ' The status collection replaces the default only when it has rows.
                agencycaseload.StatusAssignedCaseLoads = statusAgencyCaseLoads
            End If

            Return agencycaseload
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetClinicCaseLoad(ByVal AgencyId As String, ByVal ClinicId As String) As ClinicCaseLoad
        Dim clinicCaseload As New ClinicCaseLoad
        Dim statusClinicCaseLoads As New ClinicStatusAssignedCaseLoads
        Dim assignedClinicCaseLoads As New ClinicAssignedCaseLoads
        Dim filters As New Filters
        Try
            filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.[And])
            filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, ClinicId), ComparerType.[And])
            ' The clinic's assigned caseload is looked up by agency and service site together.
            DBHelper.Search(ClinicAssignedCaseLoadMapping.GetMappings, assignedClinicCaseLoads, filters)

            If assignedClinicCaseLoads.Count > 0 Then
                ' Only the first match is used. With none, ClinicAssignedCaseLoad keeps the
                ' default from the new ClinicCaseLoad.
                clinicCaseload.ClinicAssignedCaseLoad = assignedClinicCaseLoads(0)
            End If

            ' The reused Filters object receives both conditions again. They repeat the same
            ' values under And, so the status search matches the same agency and clinic.
            filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.[And])
            filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, ClinicId), ComparerType.[And])
            DBHelper.Search(ClinicStatusAssignedCaseLoadMapping.GetMappings, statusClinicCaseLoads, filters)
            If statusClinicCaseLoads.Count > 0 Then
                clinicCaseload.ClinicStatusAssignedCaseLoads = statusClinicCaseLoads
            End If

            Return clinicCaseload
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Sub SaveAgencyCaseLoad(ByVal AgencyCaseLoad As AgencyCaseLoad)
        Try
            ' Both saves share one transaction, so the assigned record and the status records are
            ' committed together or not at all.
            DBHelper.BeginTrans()

            DBHelper.Save(AgencyCaseLoad.AssignedCaseLoad)
            DBHelper.Save(AgencyCaseLoad.StatusAssignedCaseLoads)

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Any failure in either save undoes both before the exception is rethrown.
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Public Function SaveClinicCaseLoad(ByVal ClinicCaseLoad As ClinicCaseLoad) As ClinicCaseLoad
        Try
            ' As in SaveAgencyCaseLoad, the assigned record is saved before the status records
            ' inside one transaction.
            DBHelper.BeginTrans()

            DBHelper.Save(ClinicCaseLoad.ClinicAssignedCaseLoad)
            DBHelper.Save(ClinicCaseLoad.ClinicStatusAssignedCaseLoads)

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' This close checks only the connection state, not inTransaction, so the connection is
            ' closed whenever it is open.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' Returns the same instance that was passed in after its parts were saved.
        Return ClinicCaseLoad
    End Function

#End Region

End Class
