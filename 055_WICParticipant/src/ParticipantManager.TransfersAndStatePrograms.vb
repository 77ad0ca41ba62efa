' Holds participant queries for member transfers, incomplete-certification removal, staff activity
' reporting, termination notices, risk factor lookup, state programs, agency program locations and
' referrals. Most methods build a Filters tree, pass it with a mapping to DBHelper.Search and
' return the filled collection. The staff activity report instead reads SQL text from a view,
' rewrites it and copies the rows into a fixed-shape table. DeleteIncompleteCert is the one
' writer: it runs one stored procedure several times with different codes, saves the member and
' deletes the certification in a single transaction, then reloads the participant. All methods but
' DeleteIncompleteCert share DBHelper's connection and close it in Finally only when no
' transaction is open, so a caller's open transaction keeps the connection alive.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.DBUtil
Imports WIC.Participant.Mapping
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Security
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region "Fields"

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Returns the StateWicId of every transfer history row whose destination or source clinic is
    ''' one of the selected locations. No de-duplication is done, so a member with several matching
    ''' history rows appears once per row.
    ''' </summary>
    Public Function GetMembersTransfered(ByVal selectedLocations As Locations, ByVal TransferDirection As String) As ArrayList
        Dim arrGroupwicids As New ArrayList
        Try
            Dim transferFilter As New Filters
            For Each clinicLocation As Location In selectedLocations
                Dim locFilter As New Filters
                ' "I" matches on the receiving agency and clinic; any other value, including an
                ' empty string, matches on the sending agency and clinic.
                If TransferDirection = "I" Then
                    locFilter.Add(New Filter("ToAgencyId", OperatorType.Equal, clinicLocation.AgencyId), ComparerType.And)
                    locFilter.Add(New Filter("ToClinicId", OperatorType.Equal, clinicLocation.ClinicId), ComparerType.And)
                Else
                    locFilter.Add(New Filter("FromAgencyId", OperatorType.Equal, clinicLocation.AgencyId), ComparerType.And)
                    locFilter.Add(New Filter("FromClinicId", OperatorType.Equal, clinicLocation.ClinicId), ComparerType.And)
                End If
                ' Each location becomes its own AND group and the groups are ORed, so two
                ' locations give (ToAgencyId=A1 AND ToClinicId=C1) OR (ToAgencyId=A2 AND
                ' ToClinicId=C2) for direction "I".
                transferFilter.Add(locFilter, ComparerType.Or)
            Next

            Dim history As New TransferHistories
            DBHelper.Search(TransferHistoryMapping.GetMappings, history, transferFilter)


            ' An empty result leaves the list empty; the caller gets an empty ArrayList, not
            ' Nothing.
            If history.Count > 0 Then
                For Each historyItem As TransferHistory In history
                    arrGroupwicids.Add(historyItem.StateWicId)
                Next
            End If

        Catch ex As Exception
            Throw
        Finally
            ' The connection is left open while a transaction is active so a caller's transaction
            ' is not cut off; otherwise it is closed after the search.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return arrGroupwicids
    End Function
    ''' <summary>
    ''' Removes the member's latest certification when it is not valid, running the cleanup stored
    ''' procedure under several codes, restoring the member's certification and proof fields, then
    ''' deleting the certification row. Returns the reloaded Participant on success and Nothing when
    ''' there is no latest certification, it has no start date, or it is valid.
    ''' </summary>
    Public Function DeleteIncompleteCert(ByVal stateWicId As String) As Participant
        Try
            Dim certificationWithNewAddress As New Certification
            Dim existingCertification As Certification
            Dim certs As Certifications
            Dim certFilters As New Filters
            certs = New Certifications
            certFilters = New Filters
            certFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(CertificationMapping.GetMappings, certs, certFilters)
            ' When LatestCert yields Nothing, no branch returns, so the function ends with the
            ' default value Nothing.
            certificationWithNewAddress = certs.LatestCert
            If Not (certificationWithNewAddress Is Nothing) Then
                If certificationWithNewAddress.StartDate <> Nothing Then
                    Dim memberRecord As New Member
                    Dim com As SqlCommand = Nothing
                    memberRecord.StateWicId = stateWicId
                    ' The member is loaded before the transaction starts; its HouseholdId drives
                    ' the Medicaid check and the same object is saved later.
                    DBHelper.Load(memberRecord)
                    If Not certificationWithNewAddress.IsValid Then

                        com = New SqlCommand("dbo.uspDeleteIncompleteCert")
                        com.CommandType = CommandType.StoredProcedure
                        ' The id is trimmed to fit the 8-character VarChar parameter; the other
                        ' parameters carry the certification's own ids and start date.
                        com.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = certificationWithNewAddress.StateWicId.Trim
                        com.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = certificationWithNewAddress.CertificationId
                        com.Parameters.Add("@pPregnancyId", SqlDbType.Decimal).Value = certificationWithNewAddress.PregnancyId
                        com.Parameters.Add("@pPostPartumId", SqlDbType.Decimal).Value = certificationWithNewAddress.PostpartumId
                        com.Parameters.Add("@pCertStartDate", SqlDbType.DateTime).Value = certificationWithNewAddress.StartDate
                        ' One SqlCommand is reused for every step; only @pCode changes between
                        ' runs, so the ids and start date set here stay the same for all codes.
                        com.Parameters.Add("@pCode", SqlDbType.Int).Value = 1
                        Dim count, i As Integer
                        Dim hasMedicaid As Boolean
                        Dim existingPregnancy As Boolean
                        ' The transaction is attached to the command only if BeginTrans actually
                        ' opened one, so every later ExecuteScalar joins the same unit of work.
                        DBHelper.BeginTrans()
                        If DBHelper.inTransaction = True Then
                            com.Transaction = DBHelper.Transaction
                        End If
                        Try
                            'delete one row in certification
                            count = CType(DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection), Int32)
                            'deletes one row for household in pregnancy if one exsists
                            hasMedicaid = DoesPregnantOrInfantHasMedicaid(memberRecord.HouseholdId, Date.Today)
                            ' The household check uses today's date: code 2 runs when a pregnant
                            ' member or infant in the household has Medicaid, code 3 otherwise.
                            ' Exactly one of them always runs.
                            If hasMedicaid Then
                                com.Parameters("@pCode").Value = 2
                                If DBHelper.inTransaction = True Then
                                    com.Transaction = DBHelper.Transaction
                                End If
                                DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection)
                            Else
                                com.Parameters("@pCode").Value = 3
                                If DBHelper.inTransaction = True Then
                                    com.Transaction = DBHelper.Transaction
                                End If
                                DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection)
                            End If

                            ' A pregnancy id of zero or less skips the pregnancy steps. Otherwise
                            ' the remaining certifications from index 1 on are scanned, and code 4
                            ' runs only when none of them shares the pregnancy id.
                            If certificationWithNewAddress.PregnancyId > 0 Then
                                existingPregnancy = False
                                For i = 1 To certs.Count - 1
                                    If certs(i).PregnancyId = certificationWithNewAddress.PregnancyId Then
                                        existingPregnancy = True
                                        Exit For
                                    End If
                                Next
                                'deletes one row in pregnancy under member name 
                                If Not existingPregnancy Then
                                    com.Parameters("@pCode").Value = 4
                                    If DBHelper.inTransaction = True Then
                                        com.Transaction = DBHelper.Transaction
                                    End If
                                    DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection)
                                    ' Code 5 follows code 4 only when the code 1 result was
                                    ' greater than 1, and only inside the not-shared-pregnancy
                                    ' branch.
                                    If count > 1 Then
                                        com.Parameters("@pCode").Value = 5
                                        If DBHelper.inTransaction = True Then
                                            com.Transaction = DBHelper.Transaction
                                        Else
                                            com.Transaction = DBHelper.BeginTrans()
                                        End If
                                        DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection)
                                    End If
                                End If
                            End If

                            ' The postpartum steps run independently of the pregnancy steps: code
                            ' 6 whenever a postpartum id is present, and code 7 as well when the
                            ' code 1 result was greater than 1.
                            If certificationWithNewAddress.PostpartumId > 0 Then
                                'deletes one row in postpartum under member name 
                                com.Parameters("@pCode").Value = 6
                                If DBHelper.inTransaction = True Then
                                    com.Transaction = DBHelper.Transaction
                                End If
                                DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection)
                                If count > 1 Then
                                    com.Parameters("@pCode").Value = 7
                                    If DBHelper.inTransaction = True Then
                                        com.Transaction = DBHelper.Transaction
                                    End If
                                    DBUtil.ExecuteScalar(com, DBHelper.DatabaseConnection)
                                End If
                            End If

                            ' Sorting by EndDate descending puts the certification with the latest
                            ' end date at index 0, which is then copied onto the member.
                            certs.Sort("EndDate", SortDirection.Descending)

                            'Sets hascertificate,certstartdate,certduedate for member after the last cert deleted
                            If certs.Count > 1 Then
                                ' With more than one certification on file, the member's
                                ' certification id, dates, validity, VOC flag and WIC status are
                                ' taken from the first entry after sorting.
                                existingCertification = certs.Item(0)
                                memberRecord.CertificationId = existingCertification.CertificationId
                                memberRecord.CertStartDate = existingCertification.StartDate
                                ' The due date is the day after the end date, so an end date on
                                ' the last day of a month gives a due date on the first of the
                                ' next month. An unset end date keeps the due date unset.
                                memberRecord.CertDueDate = IIf(existingCertification.EndDate = Nothing, Nothing, existingCertification.EndDate.AddDays(1))
                                memberRecord.HasValidCertification = existingCertification.IsValid
                                memberRecord.HasVocDocument = existingCertification.HasVocDocument
                                memberRecord.WicStatusCode = existingCertification.WicStatusCode
                            Else
                                ' With one or no certifications, the certification fields are
                                ' cleared and both flags set to False; WicStatusCode is left as
                                ' loaded.
                                memberRecord.CertificationId = Nothing
                                memberRecord.CertStartDate = Nothing
                                memberRecord.CertDueDate = Nothing
                                memberRecord.HasValidCertification = False
                                memberRecord.HasVocDocument = False
                            End If
                            ' The residency and identification proof values saved on the
                            ' certification as the earlier ones are written back to the member.
                            memberRecord.ResidencyProofCode = certificationWithNewAddress.OldResidencyProof
                            memberRecord.ResidencyVerifiedDate = certificationWithNewAddress.OldResidencyVerifiedDate
                            memberRecord.IdentificationProofCode = certificationWithNewAddress.OldIdentificationProof
                            ' The cleared pending id and the DeletingIncompleteCert flag are set
                            ' before the save so both are written in the same save.
                            memberRecord.PendingCertificationId = Nothing
                            memberRecord.DeletingIncompleteCert = True
                            ' The member is saved before the certification row is deleted, and
                            ' both happen before CommitTrans, so a failure in either leaves
                            ' neither change committed.
                            DBHelper.Save(memberRecord)
                            certs = Nothing
                            existingCertification = Nothing
                            'member saved and then deletes one row in certification
                            DBHelper.Delete(certificationWithNewAddress)
                            DBHelper.CommitTrans()
                            Dim updatedParticipant As New Participant
                            ' The participant is reloaded only after the commit, so the returned
                            ' object reflects the committed state.
                            updatedParticipant = GetParticipant(stateWicId)
                            Return updatedParticipant
                        Catch ex As Exception
                            ' Any failure in the stored procedure calls, the save or the delete
                            ' rolls back the whole transaction before the exception is rethrown.
                            DBUtil.Rollback(DBHelper)
                            Throw
                        End Try
                    Else
                        Return Nothing
                    End If
                Else
                    Return Nothing
                End If
            End If
        Finally
            ' DBUtil.Close runs on every path, including the early Nothing returns and rethrown
            ' exceptions.
            DBUtil.Close(DBHelper)
        End Try
    End Function
    ''' <summary>
    ''' Builds a one-table DataSet named StaffActivity_ttx of per-user activity counts for a month
    ''' and year, scoped to a clinic, an agency or the whole state. The query text itself is stored
    ''' in the database and only adjusted here by string replacement.
    ''' </summary>
    Public Function GetStaffActivityReportData(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyid As String) As DataSet
        Dim col As DataColumn
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr, drnew As DataRow
        Dim strSelect As StringBuilder
        Dim outputDataSet As DataSet
        Dim strStaffActivity As String
        Dim i As Integer

        Try

            ds = New DataSet
            strSelect = New StringBuilder
            dt = New DataTable
            dt.TableName = "StaffActivity_ttx"

            ' For a single clinic, the stored query from V_STAFFACTIVITY has its month and year
            ' placeholders filled and is narrowed to the given service site and agency.
            If reportType = StateOfficeReportEnum.SELECTEDCLINIC Then
                Dim sqlTextCmd1 As String
                sqlTextCmd1 = "select SQLTEXT from V_STAFFACTIVITY"
                sqlTextCmd1 = CType(DBHelper.ExecuteScalar(sqlTextCmd1), String)
                ' The integers are converted to text without padding, so month 7 turns
                ' SELECTEDMONTH into 7.
                sqlTextCmd1 = sqlTextCmd1.Replace("SELECTEDMONTH", month)
                sqlTextCmd1 = sqlTextCmd1.Replace("SELECTEDYEAR", year)

                ' The scope is added by replacing the exact text WHERE UP.USERID=C.USERID; if the
                ' stored query spells it differently, no clinic or agency condition is added.
                ' Single quotes in the ids are doubled so they stay inside the SQL string
                ' literals.
                strStaffActivity = sqlTextCmd1.Replace("WHERE UP.USERID=C.USERID", "WHERE UP.USERID=C.USERID AND C.SERVICESITEID='" & Replace(clinicId, "'", "''") & "' AND C.AgencyID= '" & Replace(agencyid, "'", "''") & "'")
                strSelect.Append(strStaffActivity)
            ElseIf reportType = StateOfficeReportEnum.SELECTEDAGENCY Then

                Dim sqlTextCmd2 As String
                sqlTextCmd2 = "select SQLTEXT from V_STAFFACTIVITY"
                sqlTextCmd2 = CType(DBHelper.ExecuteScalar(sqlTextCmd2), String)

                sqlTextCmd2 = sqlTextCmd2.Replace("SELECTEDMONTH", month)
                sqlTextCmd2 = sqlTextCmd2.Replace("SELECTEDYEAR", year)
                ' For agency scope the service-site columns become empty string literals, and the
                ' agency columns lose their trailing comma. Each replacement matches exact spacing
                ' and punctuation in the stored text and silently does nothing when the text
                ' differs.
                sqlTextCmd2 = sqlTextCmd2.Replace("C.SERVICESITEID,", "'' AS SERVICESITEID,")
                sqlTextCmd2 = sqlTextCmd2.Replace("C.SERVICESITENAME,", "'' AS SERVICESITENAME,")
                sqlTextCmd2 = sqlTextCmd2.Replace("'' AS SERVICESITEID, C.SERVICESITENAME", "")
                sqlTextCmd2 = sqlTextCmd2.Replace(" C.AGENCYID, C.AGENCYNAME,", " C.AGENCYID, C.AGENCYNAME")

                ' Only the agency condition is added here, so rows from all of the agency's
                ' clinics are included.
                strStaffActivity = sqlTextCmd2.Replace("WHERE UP.USERID=C.USERID", "WHERE UP.USERID=C.USERID  AND C.AgencyID= '" & Replace(agencyid, "'", "''") & "'")
                strSelect.Append(strStaffActivity)
            ElseIf reportType = StateOfficeReportEnum.STATE Then

                Dim sqlTextCmd3 As String
                ' Statewide reports use a separate view and only the month and year placeholders
                ' are filled; no location condition is added.
                sqlTextCmd3 = "select SQLTEXT from V_STAFFACTIVITY_STATEWIDE"
                sqlTextCmd3 = CType(DBHelper.ExecuteScalar(sqlTextCmd3), String)
                sqlTextCmd3 = sqlTextCmd3.Replace("SELECTEDMONTH", month)
                sqlTextCmd3 = sqlTextCmd3.Replace("SELECTEDYEAR", year)

                strStaffActivity = sqlTextCmd3
                strSelect.Append(strStaffActivity)
            End If


            ' The finished SQL runs as plain text; only the first table of the result is used
            ' below.
            ds = DBHelper.ExecuteDataSet(strSelect.ToString)
            outputDataSet = New DataSet
            col = Nothing

            'Prepare dataset with required format
            col = New DataColumn
            ' The target table defines seventeen columns in a fixed order; this order is what the
            ' copy loop below indexes by position.
            col.ColumnName = "UserId"
            col.DataType = GetType(String)
            ' Assigning a value longer than MaxLength to these string columns makes the row
            ' assignment fail, so the query must return ids of at most 50 and 5 characters.
            col.MaxLength = 50
            dt.Columns.Add(col)

            'columns for userid, served clinic name
            col = New DataColumn
            col.ColumnName = "AgencyId"
            col.DataType = GetType(String)
            col.MaxLength = 5
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "AGENCYNAME"
            col.DataType = GetType(String)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "ServiceSiteId"
            col.DataType = GetType(String)
            col.MaxLength = 5

            dt.Columns.Add(col)
            col = New DataColumn
            col.ColumnName = "SERVICESITENAME"
            col.DataType = GetType(String)
            dt.Columns.Add(col)

            col = New DataColumn
            ' Every activity column is typed Integer, so the query values must convert to Integer
            ' when copied.
            col.ColumnName = "APPTSCHEDULEDCOUNT"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "DEMOUPDATE"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "INCOMERECORD"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "HTWTBLOOD"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "HEALTHINFO"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "DIETINTAKE"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "FOODPRESCRIPTION"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "NUTRITIONEDUCATIONCONTACT"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "REFERRALCOUNT"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "CERTSDONE"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "CHECKSISSUED"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "MIDCERTSDONE"
            col.DataType = GetType(Integer)
            dt.Columns.Add(col)

            'set data in dataset with required format
            For Each dr In ds.Tables(0).Rows
                ' Each source row is copied into a new row of the fixed table rather than
                ' returning the query's own table.
                drnew = dt.NewRow
                ' The loop runs over the query's column count but reads names from the target
                ' table by position, so the query must return every target column by name and no
                ' more than seventeen columns.
                For i = 0 To ds.Tables(0).Columns.Count - 1
                    drnew(dt.Columns(i).ColumnName) = dr(dt.Columns(i).ColumnName)
                Next
                dt.Rows.Add(drnew)
            Next

            ' The fixed table is added to a new DataSet; the query's own DataSet is not returned.
            outputDataSet.Tables.Add(dt)
            Return outputDataSet

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the earliest pending termination notice for a certification or pending
    ''' certification, limited to the reasons Categorically Ineligible and Recertification Due. When
    ''' nothing qualifies, an empty PendingTerminationNoticeListItem is returned instead of Nothing.
    ''' </summary>
    Public Function GetPendingTerminationNotice(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer) As PendingTerminationNoticeListItem
        Dim noticeFilters As New Filters
        Dim ptnItems As New PendingTerminationNoticeListItems
        Try

            Dim ptnItem As New PendingTerminationNoticeListItem
            Dim cert As New Certification
            ' The certification is loaded only for a positive id; otherwise the new Certification
            ' object is used as is for the reason-code check.
            If CertificationID > 0 Then
                cert.CertificationId = CertificationID
                DBHelper.Load(cert)
            End If

            'Check to confirm the pending Termination reason code
            If cert.TerminationReasonCode.Trim.Length > 0 Then

                ' When the certification already carries a termination reason code, the search is
                ' by certification id alone.
                noticeFilters.Add(New Filter("CertificationId", OperatorType.Equal, CertificationID), ComparerType.And)
                Dim fmNotices As FieldMappings = PendingTerminationNoticeListItemMapping.GetMappings
                ' The mapping's table name is switched to V_MEMBER_TERMINATION_NOTICES for this
                ' branch only.
                fmNotices.TableName = "V_MEMBER_TERMINATION_NOTICES"
                noticeFilters.Add(New Filter("PendingTerminationReason", OperatorType.IsOneOf, "Categorically Ineligible,Recertification Due".Split(CChar(","))), ComparerType.And)
                DBHelper.Search(fmNotices, ptnItems, noticeFilters)

            Else

                ' In this branch a positive pending certification id takes priority over the
                ' certification id; when both are positive, only the pending id is used.
                Select Case True
                    Case (PendingCertificationID > 0)
                        noticeFilters.Add(New Filter("PendingCertificationID", OperatorType.Equal, PendingCertificationID), ComparerType.And)
                    Case (CertificationID > 0)
                        noticeFilters.Add(New Filter("CertificationId", OperatorType.Equal, CertificationID), ComparerType.And)
                    Case Else
                        ' With neither id positive, no search is run and the empty item is
                        ' returned.
                        Return ptnItem
                End Select
                noticeFilters.Add(New Filter("PendingTerminationReason", OperatorType.IsOneOf, "Categorically Ineligible,Recertification Due".Split(CChar(","))), ComparerType.And)
                DBHelper.Search(PendingTerminationNoticeListItemMapping.GetMappings, ptnItems, noticeFilters)

            End If

            If ptnItems.Count > 0 Then
                If ptnItems.Count > 1 Then
                    ' With several matches, sorting ascending puts the earliest pending
                    ' termination date first, and only that one is returned.
                    ptnItems.Sort("PendingTerminationDate", SortDirection.Ascending)
                End If
                ptnItem = ptnItems.Item(0)
                ' The Spanish-correspondence flag is looked up per member, and zip and phone
                ' values are normalised by the shared formatters before returning.
                ptnItem.WantsSpanishLetters = DetermineIfMemberWantsCorrespondanceInSpanish(ptnItem.StateWicId)
                ptnItem.Zip = WIC.Common.Utilities.FormatZip(ptnItem.Zip)
                ptnItem.AgencyZip = WIC.Common.Utilities.FormatZip(ptnItem.AgencyZip)
                ptnItem.AgencyTelephone = WIC.Common.Utilities.FormatPhone(ptnItem.AgencyTelephone)
                ptnItem.TelephoneNo = WIC.Common.Utilities.FormatPhone(ptnItem.TelephoneNo)
            End If

            Return ptnItem
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Searches risk factor references, adding one AND condition for each argument that is not
    ''' empty. With every argument empty, the search runs with no conditions.
    ''' </summary>
    Public Function RiskFactorSearch(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal breastfeedingCode As String) As RiskFactorReferences
        Dim riskFilters As New Filters
        Dim riskFactors As New RiskFactorReferences
        Try

            ' In Visual Basic a Nothing string compares equal to "", so Nothing arguments are
            ' skipped the same way as empty ones.
            If Not (description = "") Then
                Dim descFilter As New Filters
                descFilter.Add(New Filter("Description", OperatorType.Like, description), ComparerType.And)
                ' The description is matched either by Like on the raw text or by StartsWith with
                ' % on both sides; the two are ORed and the pair is ANDed with the other
                ' conditions.
                descFilter.Add(New Filter("Description", OperatorType.StartsWith, "%" + description + "%"), ComparerType.Or)
                riskFilters.Add(descFilter, ComparerType.And)
            End If
            If Not (riskFactorId = "") Then
                riskFilters.Add(New Filter("RiskFactorId", OperatorType.Equal, riskFactorId), ComparerType.And)
            End If
            If Not (wicStatusCode = "") Then
                riskFilters.Add(New Filter("WicStatus", OperatorType.Equal, wicStatusCode), ComparerType.And)
            End If
            If Not (ageCategoryId = "") Then
                riskFilters.Add(New Filter("AgeCategoryId", OperatorType.Equal, ageCategoryId), ComparerType.And)
            End If
            If Not (breastfeedingCode = "") Then
                ' The breastfeeding code is compared against the AmountBreastfeeding field.
                riskFilters.Add(New Filter("AmountBreastfeeding", OperatorType.Equal, breastfeedingCode), ComparerType.And)
            End If

            DBHelper.Search(RiskFactorReferenceMapping.GetMappings, riskFactors, riskFilters)

            Return riskFactors
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads every state program through its mapping with no filter.
    ''' </summary>
    Public Function GetStatePrograms() As StatePrograms
        Try
            Dim programs As New StatePrograms

            DBHelper.Search(StateProgramMapping.GetMappings, programs)
            Return programs
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the program location items for one agency id, compared by equality.
    ''' </summary>
    Public Function GetAgencyProgramLocationListItems(ByVal agencyId As String) As AgencyProgramLocationListItems
        Dim locationItems As New AgencyProgramLocationListItems
        Dim agencyFilters As New Filters
        Try
            agencyFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
            DBHelper.Search(AgencyProgramLocationListItemMapping.GetMappings, locationItems, agencyFilters)
            Return locationItems
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns referral contacts for one agency within an inclusive date range, limited to the
    ''' given service sites. serviceSiteIds must not be Nothing, since its Length is read directly.
    ''' </summary>
    Public Function GetReferrals(ByVal agencyId As String, ByVal serviceSiteIds As String(), ByVal fromDate As Date, ByVal toDate As Date) As ReferralContactReportListItems
        Dim ReferalContactReportListItems As New ReferralContactReportListItems
        Dim referralFilters As New Filters
        Dim serviceSiteIdFilters As New Filters
        Dim index As Integer
        Try

            ' The first site id opens the group with And and later ones join with Or, so
            ' {"01","02"} gives (ServiceSiteId=01 OR ServiceSiteId=02). Each id is trimmed first.
            For index = 0 To serviceSiteIds.Length - 1
                If index = 0 Then
                    serviceSiteIdFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, serviceSiteIds(index).ToString.Trim), ComparerType.And)
                Else
                    serviceSiteIdFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, serviceSiteIds(index).ToString.Trim), ComparerType.Or)
                End If

            Next
            ' The site group is ANDed as a unit, so the OR between sites does not spread to the
            ' agency and date conditions.
            referralFilters.Add(serviceSiteIdFilters, ComparerType.And)

            Dim dateFilters As New Filters


            dateFilters = New Filters()
            dateFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
            ' Both date bounds are inclusive: GreaterThanOrEqual on fromDate and LessThanOrEqual
            ' on toDate.
            dateFilters.Add(New Filter("ReferralDate", OperatorType.GreaterThanOrEqual, fromDate), ComparerType.And)
            dateFilters.Add(New Filter("ReferralDate", OperatorType.LessThanOrEqual, toDate), ComparerType.And)
            referralFilters.Add(dateFilters, ComparerType.And)

            DBHelper.Search(ReferralContactReportListItemMapping.GetMappings, ReferalContactReportListItems, referralFilters)

            Return ReferalContactReportListItems

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

End Class
