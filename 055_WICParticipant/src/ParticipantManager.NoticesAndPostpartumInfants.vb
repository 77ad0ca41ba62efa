' Reads and writes WIC participant data through the shared DBHelper: certification and
' ineligibility notices, postpartum infants and their breastfeeding stop reasons, diet intake
' contacts and their responses, and report summaries from stored procedures or stored SQL text.
' The read methods build DRALENIA.BPDS Filters and call DBHelper.Search, then close the connection
' in Finally only when DBHelper is not in a transaction, so a caller's open transaction keeps its
' connection. The save methods wrap their writes in BeginTrans/CommitTrans and roll back on any
' exception. GetSmokingAmount and GetAnemiaCutoff read no database table directly; they load
' cached lookup tables from LocalReferenceData and filter them in memory, and GetAnemiaCutoff
' calls GetSmokingAmount first.
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.Participant.Mapping
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Charting
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region "Constants"
#End Region


#Region "Method GetCertificationNoticeItems"
    ''' <summary>
    ''' Returns the certification notice list for one participant, searched by StateWicId equality
    ''' through CertificationNoticeListItemMapping; when nothing matches, the collection comes back
    ''' empty, not Nothing.
    ''' </summary>
    Public Function GetCertificationNoticeItems(ByVal stateWicId As String) As CertificationNoticeListItems

        Dim certificationNoticeItems As CertificationNoticeListItems = New CertificationNoticeListItems()
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' An empty id is rejected before any filter is built or any query is run.
            If stateWicId.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(CertificationNoticeListItemMapping.GetMappings(), certificationNoticeItems, filters)

        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only outside a transaction, so this read can run inside a
            ' caller's BeginTrans/CommitTrans without ending the caller's transaction.
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return certificationNoticeItems

    End Function

    ''' <summary>
    ''' Same pattern as GetCertificationNoticeItems, but it searches the IneligibilityNotices
    ''' mapping for the given StateWicId.
    ''' </summary>
    Public Function GetIneligibilityNotices(ByVal stateWicId As String) As IneligibilityNotices

        Dim ineligibilityNotices As IneligibilityNotices = New IneligibilityNotices()
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters

        Try
            If stateWicId.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(IneligibilityNoticeMapping.GetMappings(), ineligibilityNotices, filters)

        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return ineligibilityNotices

    End Function

#End Region
#Region "DeletePostpartumInfant"
    ''' <summary>
    ''' The Nothing check comes before the Try, so a missing argument throws without touching the
    ''' connection.
    ''' </summary>
    Public Sub DeletePostpartumInfant(ByVal postPartumInfant As PostPartumInfant)

        If postPartumInfant Is Nothing Then
            Throw New Exception("postPartumInfant is required. Operation cancelled.")
        End If

        Try
            DBHelper.Delete(postPartumInfant)
            postPartumInfant = Nothing

        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The object goes straight to DBHelper.Delete with no argument check; the connection is closed
    ''' afterwards only when no transaction is open.
    ''' </summary>
    Public Sub DeletePostpartumInfantBfStopReason(ByVal postpartumInfantBfStopReason As PostpartumInfantBfStopReason)

        Try
            DBHelper.Delete(postpartumInfantBfStopReason)
        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    Public Sub DeleteChildBfStopReason(ByVal childBfStopReason As ChildBfStopReason)

        Try
            DBHelper.Delete(childBfStopReason)
        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Saves a postpartum infant and its breastfeeding stop reasons in one transaction and, when
    ''' the infant is on WIC and linked to an existing child record, copies the infant's feeding and
    ''' measurement data to that child and replaces the child's stop reasons.
    ''' </summary>
    Public Sub SavePostPartumInfant(ByVal postPartumInfant As PostPartumInfant, ByVal postpartumInfantBfStopReasons As PostpartumInfantBfStopReasons)
        Try
            Dim child As Child

            ' Every save below, including the child update and the stop-reason delete, runs in
            ' this transaction, so any failure rolls all of them back together.
            DBHelper.BeginTrans()

            If postPartumInfant IsNot Nothing Then DBHelper.Save(postPartumInfant)

            If postpartumInfantBfStopReasons IsNot Nothing AndAlso postpartumInfantBfStopReasons.Count > 0 Then
                ' The infant stop reasons are saved under the infant's PostPartumId, after the
                ' infant itself is saved.
                SavePostPartumInfantBFStopReasons(postPartumInfant.PostPartumId, postpartumInfantBfStopReasons, -1)
            End If

            ' The child record is looked up by the infant's StateWicId; DBHelper.Load fills it in
            ' place.
            If postPartumInfant IsNot Nothing AndAlso postPartumInfant.IsOnWIc Then
                Dim childBfStopReason As ChildBfStopReason
                child = New Child()
                child.StateWicId = postPartumInfant.StateWicId
                DBHelper.Load(child)
                ' The child is changed only when Load found an existing row (IsNew is False) and
                ' that row names a mother with a non-blank MotherStateWicId.
                If Not child.IsNew AndAlso child.MotherStateWicId.Trim.Length > 0 Then
                    child.AmountBreastfeedingCode = postPartumInfant.AmountBreastfeedingCode
                    child.WeightPounds = postPartumInfant.WeightPounds
                    child.WeightOunces = postPartumInfant.WeightOunces
                    child.LengthInches = postPartumInfant.LengthInches
                    child.LengthEighths = postPartumInfant.LengthEighths
                    child.BreastfeedingBeganDate = postPartumInfant.BreastfeedingBeganDate
                    child.BreastfeedingEndDate = postPartumInfant.BreastfeedingEndDate
                    child.SupplementalFeedingBeganDate = postPartumInfant.SupplementalFeedBeganDate
                    child.AgeIntroducedToFormulaCode = postPartumInfant.AgeIntroducedToFormulaCode
                    child.BfVerifiedDate = postPartumInfant.BreastfeedingVerifiedDate
                    child.HasEverBreastfed = postPartumInfant.HasEverBeenBreastfed
                    child.IsCurrentlyBreastfed = postPartumInfant.IsCurrentlyBreastfed
                    DBHelper.Save(child)

                    ' The child's stop reasons are rebuilt only when the infant has stop reasons;
                    ' with none, the child's existing reasons stay as they are.
                    If Not postpartumInfantBfStopReasons Is Nothing AndAlso postpartumInfantBfStopReasons.Count > 0 Then
                        Dim sqlCommand As SqlCommand = Nothing
                        sqlCommand = New SqlCommand("dbo.uspDeleteChildBfStopReason")
                        sqlCommand.CommandType = System.Data.CommandType.StoredProcedure
                        sqlCommand.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = postPartumInfant.StateWicId
                        ' The stored procedure that deletes all of the child's stop reasons runs
                        ' only when DBHelper reports a transaction, attached to that transaction.
                        If DBHelper.inTransaction Then
                            sqlCommand.Transaction = DBHelper.Transaction
                            DBUtil.ExecuteNonQuery(sqlCommand, DBHelper.DatabaseConnection)
                        End If
                        ' One ChildBfStopReason is inserted per infant stop reason, copying only
                        ' the reason code, so the child ends up with the same set of codes as the
                        ' infant.
                        For Each bfStopReason As PostpartumInfantBfStopReason In postpartumInfantBfStopReasons
                            childBfStopReason = New ChildBfStopReason()
                            childBfStopReason.StateWicId = postPartumInfant.StateWicId
                            childBfStopReason.StoppedBreastfeedingReasonCode = bfStopReason.StoppedBreastfeedingReasonCode
                            DBHelper.Save(childBfStopReason)
                        Next
                    End If
                End If
            End If

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Any failure rolls back the whole transaction and rethrows; Finally then closes
            ' through DBUtil.Close.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub

    ''' <summary>
    ''' Calls usp which determines the maximum priority of all the illness/risk factors and food package 
    ''' </summary>
    ''' <returns>maximum priority code</returns>
    ''' <remarks></remarks>
    Public Function GetMaximumPriorityCode(ByVal wicStatusCode As String) As String
        Try
            Dim maxPriorityCode As String
            Using sqlCommand As SqlCommand = New SqlCommand("dbo.uspGetMaximumPriorityCode")
                sqlCommand.CommandType = System.Data.CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@pWicStatusCode", SqlDbType.Char, 1).Value = wicStatusCode
                ' Age category and risk factor are sent as SQL NULL, so the procedure gets only
                ' the WIC status code.
                sqlCommand.Parameters.Add("@pAgeCategory", SqlDbType.Char, 1).Value = DBNull.Value
                sqlCommand.Parameters.Add("@pRiskFactorId", SqlDbType.VarChar, 6).Value = DBNull.Value
                If DBHelper.inTransaction Then
                    sqlCommand.Transaction = DBHelper.Transaction
                End If

                ' The scalar result is assigned to a String; Return inside Using disposes the
                ' command before Finally closes the connection.
                maxPriorityCode = DBUtil.ExecuteScalar(sqlCommand, DBHelper.DatabaseConnection)

                Return maxPriorityCode
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Same procedure as the overload above, but the given age category and risk factor id are
    ''' passed instead of NULL; the parameter sizes truncate to 1 and 6 characters.
    ''' </summary>
    Public Function GetMaximumPriorityCode(ByVal wicStatusCode As String, ByVal ageCategory As String, _
                                           ByVal riskFactorID As String, Optional ByVal tableName As String = "RISKFACTORREFERENCE") As String
        Try
            Dim maxPriorityCode As String
            Using sqlCommand As SqlCommand = New SqlCommand("dbo.uspGetMaximumPriorityCode")
                sqlCommand.CommandType = System.Data.CommandType.StoredProcedure
                sqlCommand.Parameters.Add("@pWicStatusCode", SqlDbType.Char, 1).Value = wicStatusCode
                sqlCommand.Parameters.Add("@pAgeCategory", SqlDbType.Char, 1).Value = ageCategory
                sqlCommand.Parameters.Add("@pRiskFactorId", SqlDbType.VarChar, 6).Value = riskFactorID
                If DBHelper.inTransaction Then
                    sqlCommand.Transaction = DBHelper.Transaction
                End If

                maxPriorityCode = DBUtil.ExecuteScalar(sqlCommand, DBHelper.DatabaseConnection)

                Return maxPriorityCode
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Finds postpartum infants by one of three keys: the infant's StateWICID, the postpartum id
    ''' directly, or the mother's StateWICID resolved to a postpartum id.
    ''' </summary>
    Public Function GetPostpartumInfants(ByVal postpartumId As Integer, Optional ByVal momsStateWICID As String = "", Optional ByVal kidsStateWICID As String = "") As PostPartumInfants

        Dim postPartumInfants As PostPartumInfants
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters

        'TM- 812 using Moms State Wic id
        If postpartumId = 0 And momsStateWICID = "" And kidsStateWICID = "" Then
            ' At least one key is required; an all-empty call throws before any query.
            Throw New Exception("PostpartumId or StateWicId is required. Operation cancelled.")
        End If

        'TM -1185| Infants restraints
        If postpartumId = 0 And kidsStateWICID <> "" Then

            ' This branch runs only when postpartumId is 0 and a kid's id is given, and it returns
            ' right away, so a mother's id passed along with it is ignored. Example: (0, "", kid
            ' id) searches by StateWICID here.
            Try
                postPartumInfants = New PostPartumInfants()
                filters.Add(New Filter("StateWICID", OperatorType.Equal, kidsStateWICID), ComparerType.And)
                DBHelper.Search(PostPartumInfantMapping.GetMappings(), postPartumInfants, filters)
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
            Return postPartumInfants

        End If


        ' A non-zero postpartumId always wins; the mother's id is used only when postpartumId is 0
        ' and no kid's id was given.
        If postpartumId = 0 And momsStateWICID <> "" Then
            Dim Postpartum As Postpartum

            Postpartum = GetPostpartum(momsStateWICID)
            ' If GetPostpartum finds no record, postpartumId stays 0 and the search below runs
            ' with PostPartumId = 0.
            If Not Postpartum Is Nothing Then
                postpartumId = Postpartum.PostpartumId
            End If

        End If

        Try
            postPartumInfants = New PostPartumInfants()
            ' The final search matches PostPartumId only.
            filters.Add(New Filter("PostPartumId", OperatorType.Equal, postpartumId), ComparerType.And)
            DBHelper.Search(PostPartumInfantMapping.GetMappings(), postPartumInfants, filters)

        Catch ex As Exception
            Throw ex
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return postPartumInfants

    End Function
    ''' <summary>
    ''' Fills the given contact in place with DBHelper.Load, then loads its responses and returns
    ''' the same object.
    ''' </summary>
    Public Function GetDietIntakeContact(ByVal dietIntakeContact As DietIntakeContact) As DietIntakeContact
        Dim dietIntakeContactResponses As New DietIntakeContactResponses()

        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Try
            DBHelper.Load(dietIntakeContact)
            filters = New DRALENIA.BPDS.DataAccess.Filters
            ' Responses are tied to the contact by StateWicId and exact ContactDate equality, both
            ' taken from the loaded contact, so the contact must already exist for responses to be
            ' found.
            filters.Add(New Filter("StateWicId", OperatorType.Equal, dietIntakeContact.StateWicId), ComparerType.And)
            filters.Add(New Filter("ContactDate", OperatorType.Equal, dietIntakeContact.ContactDate), ComparerType.And)
            DBHelper.Search(DietIntakeContactResponseMapping.GetMappings, dietIntakeContactResponses, filters)
            dietIntakeContact.DietIntakeContactResponses = dietIntakeContactResponses
        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return dietIntakeContact
    End Function

    ''' <summary>
    ''' Saves the contact first and then each response, all in one transaction, and returns the same
    ''' object.
    ''' </summary>
    Public Function SaveDietIntake(ByVal dietIntakeContact As DietIntakeContact) As DietIntakeContact
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(dietIntakeContact)
            For Each dietIntakeContactResponse As DietIntakeContactResponse In dietIntakeContact.DietIntakeContactResponses
                DBHelper.Save(dietIntakeContactResponse)
            Next
            DBHelper.CommitTrans()
            Return dietIntakeContact
        Catch ex As Exception
            ' One failed response rolls back the contact save too.
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' Unlike the read methods, this Finally closes an open connection without checking
            ' inTransaction.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the diet intake food categories for one age category id.
    ''' </summary>
    Public Function GetFoodCateGories(ByVal ageCateGoryId As Integer) As DietIntakeFoodCategories

        Dim dietIntakeFoodCategories As DietIntakeFoodCategories = New DietIntakeFoodCategories()
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Try
            filters.Add(New Filter("DIAgeCategoryID", OperatorType.Equal, ageCateGoryId), ComparerType.And)
            DBHelper.Search(DietIntakeFoodCategoryMapping.GetMappings, dietIntakeFoodCategories, filters)
            If dietIntakeFoodCategories.Count > 0 Then
                Return dietIntakeFoodCategories
            End If
            ' When no category matches, the result is Nothing, not an empty collection, so callers
            ' must check for Nothing.
            Return Nothing
        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


#Region "GetSmokingAmount"
    ''' <summary>
    ''' Maps a daily cigarette count to a SmokingAmountId by finding the cached range whose
    ''' MinimumValue and MaximumValue both include the count, ends included.
    ''' </summary>
    Public Function GetSmokingAmount(ByVal cigarettesPerDay As Integer) As Integer
        Dim filters As New Filters
        Dim cutOffs As New SmokingAmountItems
        Dim referenceData As New LocalReferenceData

        ' The SmokingAmount table comes from the local reference cache, and the range filter runs
        ' in memory on that collection, not in the database.
        referenceData.GetData(LocalReferenceData.TableEnum.SmokingAmount, SmokingAmountMapping.GetMappings, _
                              cutOffs, Nothing, False)

        Dim cutOffItems As New SmokingAmountItems
        filters.Add(New Filter("MinimumValue", OperatorType.LessThanOrEqual, cigarettesPerDay), ComparerType.And)
        filters.Add(New Filter("MaximumValue", OperatorType.GreaterThanOrEqual, cigarettesPerDay), ComparerType.And)
        cutOffItems = CType(cutOffs.Search(filters), SmokingAmountItems)

        referenceData = Nothing
        filters = Nothing

        ' The first matching range wins; a count covered by no range gives 0. Example: a row with
        ' MinimumValue 1 and MaximumValue 10 matches a count of 10, so its SmokingAmountId is
        ' returned.
        If cutOffItems.Count > 0 Then
            Return cutOffItems(0).SmokingAmountId
        Else
            Return 0
        End If
    End Function
#End Region

#Region "GetAnemiaCutoff"

    ''' <summary>
    ''' Get AnemiaCutOffs from Local Reference data Which are most useful customized
    ''' to the our own structure
    ''' </summary>
    ''' <param name="WicStatusCode"></param>
    ''' <param name="AnemiaAgeCategoryId"></param>
    ''' <param name="legalMunicipalityCode"></param>
    ''' <param name="cigarettesPerDay"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetAnemiaCutoff(ByVal WicStatusCode As String, ByVal AnemiaAgeCategoryId As String, ByVal legalMunicipalityCode As String, ByVal cigarettesPerDay As Integer) As AnemiaCutoff

        ' Looks up the anemia cutoff row matching the age category, WIC status, smoking amount and
        ' the altitude of the legal municipality; all tables come from the local reference cache.
        Dim smokeAmountId As Integer = GetSmokingAmount(cigarettesPerDay)

        Dim referenceData As New LocalReferenceData
        Dim anemiaCutoffs As New AnemiaCutoffs
        ' Both the cutoff and municipality tables are loaded in full from the cache and searched
        ' in memory.
        referenceData.GetData(LocalReferenceData.TableEnum.AnemiaCutoff, AnemiaCutoffMapping.GetMappings, _
                              anemiaCutoffs, Nothing, False)

        Dim legalMunicipalities As New LegalMunicipalities
        Dim legalmunicipalities1 As New LegalMunicipalities
        referenceData.GetData(LocalReferenceData.TableEnum.LegalMunicipality, LegalMunicipalityMapping.GetMappings, _
                              legalMunicipalities, Nothing, False)
        ' TM-1177
        Dim legalmunicipality As New LegalMunicipality

        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        filters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, legalMunicipalityCode), ComparerType.And)
        ' The municipality code is matched against LegalMunicipalityId; only the first match
        ' supplies the altitude.
        legalmunicipalities1 = CType(legalMunicipalities.Search(filters), LegalMunicipalities)

        Dim altitudeId As String = String.Empty

        ' If no municipality matches, altitudeId stays String.Empty and is still used in the
        ' AltitudeId filter below.
        If legalmunicipalities1.Count > 0 Then
            altitudeId = legalmunicipalities1(0).AltitudeId

        End If

        Dim anemiaCutoff As New AnemiaCutoff
        ' With an empty age category no search is made, and the method returns a new, unfilled
        ' AnemiaCutoff rather than Nothing.
        If Not AnemiaAgeCategoryId = String.Empty Then
            ' TM-1177 start

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New Filter("AgeCategoryId", OperatorType.Equal, AnemiaAgeCategoryId), ComparerType.And)
            filters.Add(New Filter("WicStatusCode", OperatorType.Equal, WicStatusCode), ComparerType.And)
            filters.Add(New Filter("SmokingAmountId", OperatorType.Equal, smokeAmountId), ComparerType.And)
            filters.Add(New Filter("AltitudeId", OperatorType.Equal, altitudeId), ComparerType.And)

            ' All four fields must match exactly; when several rows match, the first one is used.
            Dim searchList As AnemiaCutoffs = CType(anemiaCutoffs.Search(filters), AnemiaCutoffs)
            If (Not searchList Is Nothing AndAlso searchList.Count > 0) Then
                anemiaCutoff = searchList(0)

            End If
        End If
        referenceData = Nothing
        legalMunicipalities = Nothing
        legalmunicipality = Nothing
        Return anemiaCutoff
    End Function

#End Region

    ''' <summary>
    ''' Reports counts of ineligible members per agency and clinic for a date range, read from the
    ''' first table that the stored procedure returns.
    ''' </summary>
    Public Function GetIneligibleMembers(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As DateTime, ByVal toDate As DateTime) As IneligibleMemberListItems

        Dim ineligibleMembers As IneligibleMemberListItems = New IneligibleMemberListItems()
        Dim ineligibleMember As IneligibleMemberListItem
        Dim aSiteException As String = String.Empty
        Dim sqlCommand As SqlCommand = Nothing

        Try
            sqlCommand = New SqlCommand("dbo.uspGetIneligibleMembers")
            sqlCommand.CommandType = System.Data.CommandType.StoredProcedure
            ' The clinic ids go to the procedure as one string with no length limit.
            sqlCommand.Parameters.Add("@pServiceSiteIds", SqlDbType.VarChar).Value = clinicIds
            sqlCommand.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = agencyId
            sqlCommand.Parameters.Add("@pFromDate", SqlDbType.DateTime).Value = fromDate
            sqlCommand.Parameters.Add("@pToDate", SqlDbType.DateTime).Value = toDate

            If DBHelper.inTransaction Then
                sqlCommand.Transaction = DBHelper.Transaction
            End If

            ' The command runs in DBHelper's transaction when one is open; only Tables(0) of the
            ' result is read.
            Dim dataSet As DataSet = DBUtil.ExecuteDataSet(sqlCommand, DBHelper.DatabaseConnection)
            Dim dataTable As DataTable = dataSet.Tables(0)
            For Each row As DataRow In dataTable.Rows

                ineligibleMember = New IneligibleMemberListItem()

                ' Columns are read by exact name and assigned with no DBNull check, so the
                ' procedure's result set must supply all seven.
                ineligibleMember.AgencyId = row("AGENCYID")
                ineligibleMember.ClinicId = row("CLINICID")
                ineligibleMember.ClinicName = row("CLINICNAME")
                ineligibleMember.IneligibilityReason = row("INELIGIBILITYREASON")
                ineligibleMember.WicCategory = row("WICCATEGORY")
                ineligibleMember.Count = row("Count")
                ineligibleMember.AgencyName = row("NAME")
                ineligibleMembers.Add(ineligibleMember)
            Next

            Return ineligibleMembers

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' DBUtil.Close runs in every case, and the command is disposed only if it was created.
            DBUtil.Close(DBHelper)
            If Not sqlCommand Is Nothing Then
                sqlCommand.Dispose()
            End If
        End Try


    End Function


    ''' <summary>
    ''' Builds a high-risk participant summary from SQL text stored in the SQLTEXT2 column of
    ''' V_PARTICIPANT_HIGHRISK, filling placeholders for agency, month and year before running it.
    ''' </summary>
    Public Function GetHighRiskParticipantsSummary(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As ParticipantsHighRiskSummaryItems

        Dim ds As DataSet
        Dim dt As DataTable
        Dim participantsHighRiskSummaryList As ParticipantsHighRiskSummaryItems = New ParticipantsHighRiskSummaryItems()
        Dim participantsHighRiskSummary As ParticipantsHighRiskSummaryItem

        Try
            ' The query text is taken from the database at run time, so its placeholders must
            ' match the exact strings replaced below.
            Dim sql As String = DBHelper.ExecuteScalar("select SQLTEXT2 from V_PARTICIPANT_HIGHRISK")
            ' By clinic, the chosen clinics belong to the chosen agency, so its condition stays too.
            If rBy = StateOfficeReportEnum.ByAgency OrElse rBy = StateOfficeReportEnum.ByClinic Then
                ' Single quotes in agencyId are doubled before it is put into the text.
                sql = sql.Replace("{AGENCYID}", Replace(agencyId, "'", "''"))
            Else
                ' For reports not run by agency or clinic, the whole agency condition is removed. This
                ' only works if the stored text contains this exact fragment, spacing and case
                ' included; otherwise it is left as is.
                sql = sql.Replace("AND MEMBER.AGENCYID='{AGENCYID}'", "")
            End If

            ' The quoted placeholders are replaced with unquoted numbers. Example: SelectedMonth 3
            ' turns '{Month}' into 3.
            sql = sql.Replace("'{Month}'", SelectedMonth)
            sql = sql.Replace("'{Year}'", SelectedYear)

            ds = DBHelper.ExecuteDataSet(sql)
            dt = ds.Tables(0)
            For Each row As DataRow In dt.Rows
                ' By clinic, only the rows of the clinics in the comma list clinicIds are kept.
                If rBy = StateOfficeReportEnum.ByClinic AndAlso Array.IndexOf(Split(clinicIds, ","), row("CLINICID").ToString()) < 0 Then Continue For

                ' Each column is copied only when it is not DBNull, so a null column leaves that
                ' property at its default.
                participantsHighRiskSummary = New ParticipantsHighRiskSummaryItem()
                If Not row("AGENCYID") Is DBNull.Value Then
                    participantsHighRiskSummary.AgencyID = row("AGENCYID")
                End If
                If Not row("NAME") Is DBNull.Value Then
                    participantsHighRiskSummary.AgencyName = row("NAME")
                End If

                If Not row("CLINICID") Is DBNull.Value Then
                    participantsHighRiskSummary.ClinicID = row("CLINICID")
                End If
                If Not row("SERVICESITENAME") Is DBNull.Value Then
                    participantsHighRiskSummary.ClinicName = row("SERVICESITENAME")
                End If

                If Not row("NumWOAppt") Is DBNull.Value Then
                    participantsHighRiskSummary.ParticipantsWithoutAppointment = row("NumWOAppt")
                End If
                If Not row("NumWithAppt") Is DBNull.Value Then
                    participantsHighRiskSummary.ParticipantsWithAppointment = row("NumWithAppt")
                End If
                participantsHighRiskSummaryList.Add(participantsHighRiskSummary)
            Next

            ' By clinic, a list with spaces after the commas matches no clinic: "101, 102" splits
            ' into "101" and " 102", so a row with CLINICID "102" is skipped.
            Return participantsHighRiskSummaryList

        Catch ex As Exception
            Throw
        Finally
            If Not (DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

End Class
