' Handles participant work for referrals, ineligibility notices, outreach agencies, household
' over-income termination and adjunctive eligibility, reading and writing through the shared
' DBHelper or through stored procedures run by SqlDataAdapter. Most methods close
' DBHelper.DatabaseConnection in their Finally block only when DBHelper.inTransaction is False, so
' a caller that opened a transaction keeps the connection open across several calls here. The
' adjunctive eligibility methods bind their commands to Me.SQLConnection and move rows as typed
' DataSets, while the other methods fill or change business objects. SetHouseHoldOverIncome chains
' member, certification and income contact lookups before it saves anything.
#Region "Imports statements"
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Utilities.Mapping
Imports WIC.CaseloadMgmt

Imports System.Data.SqlClient

#End Region


Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region "Constants "

#End Region

    ''' <summary>
    ''' Deletes each listed referral item, then removes the parent ReferralContact once no items
    ''' remain under it. The count and the parent lookup read only the first item's StateWicId and
    ''' ReferralDate, so every item passed is expected to belong to one parent, and the list must
    ''' hold at least one item.
    ''' </summary>
    Public Sub DeleteReferrals(ByVal referralContactListItems As ReferralContactListItems)
        Try
            Dim count As Integer
            Dim sql As StringBuilder
            For Each listItem As ReferralContactListItem In referralContactListItems
                sql = New StringBuilder
                sql.Append("DELETE FROM REFERRALCONTACTITEM WHERE STATEWICID='")
                ' Each apostrophe is doubled so it stays inside the quoted literal; for example
                ' O'B becomes O''B.
                sql.Append(Replace(listItem.StateWicId, "'", "''"))
                sql.Append("' and programid=")
                sql.Append(listItem.ProgramId)
                sql.Append(" AND REFERRALDATE='")
                sql.Append(listItem.ReferralDate)

                ' The closing quote for the ReferralDate literal opened above is written at the
                ' start of both branches. An OrganizationId of 0 is matched as NULL rather than as
                ' the number 0.
                If listItem.OrganizationId = 0 Then
                    sql.Append("' AND ORGANIZATIONID IS NULL")
                Else
                    sql.Append("' AND ORGANIZATIONID=")
                    sql.Append(listItem.OrganizationId)
                End If
                DBHelper.ExecuteNonQuery(sql.ToString())
            Next
            Dim sqlbuilder As New StringBuilder
            sqlbuilder.Append("select count(*) from ReferralContactItem where statewicid='")
            ' The remaining-item count uses only StateWicId and ReferralDate, not ProgramId or
            ' OrganizationId, so it counts every item still under the same parent contact.
            sqlbuilder.Append(Replace(referralContactListItems(0).StateWicId, "'", "''"))
            sqlbuilder.Append("' and ReferralDate='")
            sqlbuilder.Append(referralContactListItems(0).ReferralDate)
            sqlbuilder.Append("'")

            ' ExecuteScalar's result is converted implicitly to Integer; a zero count means the
            ' loop above removed the last child item.
            count = DBHelper.ExecuteScalar(sqlbuilder.ToString())

            'Check if Referral Contact.has any more items
            If count = 0 Then
                Dim contact As New ReferralContact

                contact.StateWicId = referralContactListItems(0).StateWicId
                contact.ReferralDate = referralContactListItems(0).ReferralDate
                ' The parent is loaded from the two keys set just above, so Delete works on the
                ' record as stored.
                DBHelper.Load(contact)

                'The referral contact parent record has no more child items, delete it
                DBHelper.Delete(contact)
            End If
        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' is left untouched.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Return queued ineligibility notice list
    ''' </summary>
    ''' <returns>IneligibilityNotices</returns>
    Public Function GetIneligibilityNoticeListItems(ByVal selectedClinicIds As String(), ByVal fromDate As DateTime, ByVal toDate As DateTime) As IneligibilityNotices
        ' Returns queued notices whose QueuedIneligibilityDate lies between fromDate and toDate,
        ' both bounds inclusive, at any of the selected clinics.
        Dim notices As New IneligibilityNotices
        Dim searchFilters As New Filters
        Dim lclFilters As New Filters

        Try
            ' An empty clinic array is rejected before any search runs. A Nothing array fails here
            ' with a NullReferenceException.
            If selectedClinicIds.Length = 0 Then
                Throw New Exception("ClinicId is required. Operation cancelled.")
            End If

            ' The first clinic filter goes in with And_ and each later one with Or_. For ids 3 and
            ' 7 the group is ClinicId = 3, then Or ClinicId = 7, and it is nested as one unit at
            ' the searchFilters step below.
            For idx As Integer = 0 To selectedClinicIds.Length - 1
                If idx = 0 Then
                    lclFilters.Add(New Filter("ClinicId", OperatorType.Equal, selectedClinicIds(idx).ToString), ComparerType.And_)
                Else
                    lclFilters.Add(New Filter("ClinicId", OperatorType.Equal, selectedClinicIds(idx).ToString), ComparerType.Or_)
                End If
            Next

            searchFilters.Add(New Filter("QueuedIneligibilityDate", OperatorType.GreaterThanEqualTo, fromDate), ComparerType.And_)
            searchFilters.Add(New Filter("QueuedIneligibilityDate", OperatorType.LessThanEqualTo, toDate), ComparerType.And_)
            ' Adding the clinic group as a single filter keeps the clinic alternatives apart from
            ' the two date bounds.
            searchFilters.Add(lclFilters, ComparerType.And_)

            ' Search fills the notices collection in place through the queued ineligible notice
            ' mapping.
            DBHelper.Search(Mapping.QueuedIneligibleNoticeMapping.GetMappings(), notices, searchFilters)

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return notices

    End Function

    ''' <summary>
    ''' Returns the participant from GetParticipant with AlertListItems replaced by the member's
    ''' alerts together with those of the member's household.
    ''' </summary>
    Public Function GetParticipantWithAlerts(ByVal stateWicId As String) As Participant

        ' The new instance is replaced at once by GetParticipant's result.
        Dim participantWithAlerts As New Participant
        participantWithAlerts = GetParticipant(stateWicId)

        'Get All Member Alerts + Household Alerts
        participantWithAlerts.AlertListItems = GetMemberAlerts(stateWicId, participantWithAlerts.Household.HouseholdId)
        Return participantWithAlerts

    End Function

    ''' <summary>
    ''' Returns outreach agencies filtered by county and by ZIP prefix. A blank argument adds no
    ''' filter, so two blanks search with no filter at all. Nothing arguments fail at Trim.
    ''' </summary>
    Public Function GetOutReachAgencies(ByVal countyCode As String, ByVal zipCode As String) As WIC.Utilities.OutreachAgencyListItems

        Dim agencies As New WIC.Utilities.OutreachAgencyListItems
        Try
            Dim searchFilters As New Filters
            If countyCode.Trim() <> "" Then
                searchFilters.Add(New Filter("CountyCode", OperatorType.Equal, countyCode), ComparerType.And_)
            End If
            If zipCode.Trim() <> "" Then
                ' The trailing % makes this a prefix match, so "123" matches "12345".
                searchFilters.Add(New Filter("ZipCode", OperatorType.Like, zipCode & "%"), ComparerType.And_)
            End If

            DBHelper.Search(WIC.Utilities.Mapping.OutreachAgencyListItemMapping.GetMappings(), agencies, searchFilters)

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return agencies

    End Function

    ''' <summary>
    ''' For each household member other than StateWicId, ends benefits when the caller passes
    ''' IsTerminated, today's date and reason 8, and the member's latest income contact shows no
    ''' adjunctive eligibility. Members without certifications, without income contacts or with
    ''' any adjunctive flag are left unchanged.
    ''' </summary>
    Public Sub SetHouseHoldOverIncome(ByVal StateWicId As String, ByVal HouseHoldId As String, ByVal IsTerminated As Boolean, ByVal TerminationDate As Date, ByVal TerminationReason As String)
        Dim householdMembers As New MemberListItems
        Dim memberCertifications As New Certifications
        Dim latestCertification As Certification = Nothing
        Dim householdMember As New Member
        Dim bRet As Boolean
        Dim trerm As Double
        ' Val reads the leading number, so "8", " 8" and "08" all give 8. An empty reason leaves
        ' trerm at 0, and then no member qualifies.
        If TerminationReason <> "" Then
            trerm = Val(TerminationReason)
        End If
        Try
            householdMembers = GetMemberListItems(HouseHoldId)
            For Each listItem As MemberListItem In householdMembers
                ' bRet is reset for each member so that one member's result never carries over to
                ' the next.
                bRet = False
                ' The member named by StateWicId is skipped; only the other household members are
                ' examined.
                If (listItem.StateWicId <> StateWicId) Then

                    memberCertifications = GetCertifications(listItem.StateWicId)
                    If memberCertifications IsNot Nothing AndAlso memberCertifications.Count > 0 Then
                        ' The last item is the latest certification after sorting by CertificationId,
                        ' and it is the only certification this method changes.
                        memberCertifications.Sort("CertificationId")
                        latestCertification = memberCertifications.Item(memberCertifications.Count - 1)
                        bRet = True
                    Else
                        bRet = False
                    End If

                    If bRet = True Then
                        ' The member record is loaded only when a certification exists, since it
                        ' is used only on that path.
                        householdMember = GetMember(listItem.StateWicId)
                    End If

                    If bRet = True Then
                        If latestCertification.CertificationId > 0 Then
                            ' This test depends only on the arguments, so when it fails no member
                            ' in the loop is changed.
                            If IsTerminated = True AndAlso TerminationDate = Date.Today AndAlso trerm = 8 Then
                                Dim memberIncomeContacts As IncomeContacts = GetIncomeContacts(householdMember.StateWicId)
                                ' A member with no income contacts is left unchanged.
                                If memberIncomeContacts IsNot Nothing AndAlso memberIncomeContacts.Count > 0 Then
                                    memberIncomeContacts.Sort("ScreenDate")
                                    Dim latestIncomeContact As IncomeContact = memberIncomeContacts.Item(memberIncomeContacts.Count - 1)
                                    ' Any one of these flags on the last contact after
                                    ' sorting by ScreenDate keeps the member on benefits.
                                    If (latestIncomeContact.IsOnMedicaid = True Or latestIncomeContact.IsTanfParticipant = True Or latestIncomeContact.IsPendingProof = True Or latestIncomeContact.IsFdpirParticipant = True Or latestIncomeContact.HasOtherAdjunctiveEligibility = True) Then
                                        bRet = False
                                    Else
                                        bRet = True
                                    End If

                                    If bRet = True Then
                                        ' A valid latest certification is terminated with code 8
                                        ' as of today and the member is marked terminated.
                                        ' Otherwise the certification gets today's ineligible date
                                        ' with reason code 3, and the member's termination fields
                                        ' are left as they were.
                                        If latestCertification.IsValid = True Then
                                            latestCertification.TerminationReasonCode = CStr(8)
                                            latestCertification.TerminationDate = Date.Today
                                            householdMember.IsTerminated = True
                                            householdMember.TerminatedDate = Date.Today
                                        Else
                                            latestCertification.IneligibleDate = Date.Today
                                            latestCertification.IneligibleReasonCode = CStr(3)
                                        End If

                                        ' The certification is saved before the member, and both
                                        ' are saved even when only the certification changed.
                                        SaveCertification(latestCertification)
                                        SaveMember(householdMember)
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a participant by external id through a stored procedure and returns a list with at
    ''' most one item, built from the first row only.
    ''' </summary>
    Public Function GetMoreParticipantInfo(ByVal ExternalID As String) As ParticipantListItems
        Dim ParticipantListItems As New ParticipantListItems
        Dim command As SqlCommand = Nothing
        Try
            ' A blank or all-space id returns the empty list without touching the database.
            If ExternalID.Trim().Length <> 0 Then

                command = New SqlCommand("dbo.uspGetMoreParticipantInfo")
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.Add("@pExternalID", SqlDbType.VarChar, 30).Value = ExternalID.Trim()


                ' The command joins the helper's open transaction so the read sees that
                ' transaction's uncommitted work.
                If DBHelper.inTransaction Then
                    command.Transaction = DBHelper.Transaction
                End If
                Dim ds As DataSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
                ' The first table must exist; only its first row is copied, and any later rows are
                ' ignored.
                If (Not ds Is Nothing) AndAlso (ds.Tables(0).Rows.Count > 0) Then
                    Dim ParticipantListItem As New ParticipantListItem()
                    ParticipantListItem.StateWicId = ds.Tables(0).Rows(0)("StateWicID")
                    ParticipantListItem.HouseholdId = ds.Tables(0).Rows(0)("HouseholdID")
                    ParticipantListItem.AgencyId = ds.Tables(0).Rows(0)("AgencyID")
                    ParticipantListItem.ClinicId = ds.Tables(0).Rows(0)("ServiceSiteID")
                    ParticipantListItems.Add(ParticipantListItem)
                End If
            End If
            Return ParticipantListItems
        Catch ex As Exception
            ' Unlike most methods here, a failure is handed to DBUtil.Rollback with the helper
            ' before the exception is rethrown.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' Runs on every path, including the Return inside Try, before control leaves the
            ' function.
            DBUtil.Close(DBHelper)
            If command IsNot Nothing Then
                command.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns True as soon as any infant has AmountBreastfeedingCode "1"; a Nothing or empty
    ''' collection gives False.
    ''' </summary>
    Public Function HasOtherSiblingsBreastfeeding(ByVal Infants As PostPartumInfants) As Boolean
        If Infants IsNot Nothing Then
            For Each infant As PostPartumInfant In Infants
                If infant.AmountBreastfeedingCode = "1" Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

#Region " Product Integrity Call Items "

    ''' <summary>
    ''' Issues no database command. The added, modified and deleted change sets are merged back into
    ''' ds, and then AcceptChanges marks added and modified rows Unchanged and removes deleted rows.
    ''' Any pending changes are therefore no longer visible to a later adapter Update.
    ''' </summary>
    Public Sub Save(ByVal ds As DataSet)
        Try
            Dim dsAdded As DataSet = ds.GetChanges(DataRowState.Added)
            If Not IsNothing(dsAdded) Then
                ds.Merge(dsAdded)
            End If

            Dim dsModified As DataSet = ds.GetChanges(DataRowState.Modified)
            If Not IsNothing(dsModified) Then
                ds.Merge(dsModified)
            End If

            Dim dsDeleted As DataSet = ds.GetChanges(DataRowState.Deleted)
            If Not IsNothing(dsDeleted) Then
                ds.Merge(dsDeleted)
            End If

            ds.AcceptChanges()

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region " Adjunctive Eligibility Maint "
    ''' <summary>
    ''' Fills the typed dataset's AdjunctiveIncomeEligibility table from the select procedure, which
    ''' is called with no parameters. Fill opens Me.SQLConnection itself if it is closed and closes
    ''' it again afterward.
    ''' </summary>
    Public Function GetAdjunctiveEligibility() As dsAdjunctiveEligibility
        Dim sqlAdapter As New SqlDataAdapter
        Dim selectCommand As New SqlCommand
        Try
            Dim ds As New dsAdjunctiveEligibility

            With selectCommand
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspAdjunctiveIncomeEligibility_Select"
            End With

            With sqlAdapter
                .SelectCommand = selectCommand
                .Fill(ds, "AdjunctiveIncomeEligibility")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            selectCommand.Dispose()
            sqlAdapter.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes the dataset's pending changes to AdjunctiveIncomeEligibility through four stored
    ''' procedures and returns the same dataset instance. Rows that are written are accepted by the
    ''' adapter, so afterward they read as Unchanged.
    ''' </summary>
    Public Function SaveAdjunctiveEligibility(ByVal dsAdjunctiveEligibility As dsAdjunctiveEligibility) As dsAdjunctiveEligibility
        Dim cmd As SqlCommand = Nothing
        Dim sqlAdapter As SqlDataAdapter
        sqlAdapter = New SqlDataAdapter

        Try
            'SelectCommand
            cmd = New SqlCommand
            With cmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspAdjunctiveIncomeEligibility_Select"
                ' The fourth argument binds each parameter to the source column of the same name,
                ' so the adapter fills it from the row it is writing.
                .Parameters.Add("@ADJUNCTIVEID", SqlDbType.Int, 4, "ADJUNCTIVEID")
            End With
            sqlAdapter.SelectCommand = cmd

            'InsertCommand
            cmd = New SqlCommand
            With cmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspAdjunctiveIncomeEligibility_Insert"
                ' The insert passes no @ADJUNCTIVEID, so new rows get their id from the insert
                ' procedure, not from the caller.
                .Parameters.Add("@ADJUNCTIVETYPE", SqlDbType.Int, 4, "ADJUNCTIVETYPE")
                .Parameters.Add("@NAME", SqlDbType.VarChar, 50, "NAME")
                .Parameters.Add("@ACTIVE", SqlDbType.Char, 1, "ACTIVE")
                .Parameters.Add("@INDIVIDUALONLY", SqlDbType.Char, 1, "INDIVIDUALONLY")

                .Parameters.Add("@CREATEUSERID", SqlDbType.VarChar, 20, "CREATEUSERID")
                .Parameters.Add("@CREATEDTTM", SqlDbType.DateTime, 8, "CREATEDTTM")
                .Parameters.Add("@MODIFYUSERID", SqlDbType.VarChar, 20, "MODIFYUSERID")
                .Parameters.Add("@MODIFYDTTM", SqlDbType.DateTime, 8, "MODIFYDTTM")
            End With
            sqlAdapter.InsertCommand = cmd

            'UpdateCommand
            cmd = New SqlCommand
            With cmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspAdjunctiveIncomeEligibility_Update"
                ' The update and delete procedures identify the row by @ADJUNCTIVEID, taken from
                ' the row's current value.
                .Parameters.Add("@ADJUNCTIVEID", SqlDbType.Int, 4, "ADJUNCTIVEID")
                .Parameters.Add("@ADJUNCTIVETYPE", SqlDbType.Int, 4, "ADJUNCTIVETYPE")
                .Parameters.Add("@NAME", SqlDbType.VarChar, 50, "NAME")
                .Parameters.Add("@ACTIVE", SqlDbType.Char, 1, "ACTIVE")
                .Parameters.Add("@INDIVIDUALONLY", SqlDbType.Char, 1, "INDIVIDUALONLY")

                .Parameters.Add("@CREATEUSERID", SqlDbType.VarChar, 20, "CREATEUSERID")
                .Parameters.Add("@CREATEDTTM", SqlDbType.DateTime, 8, "CREATEDTTM")
                .Parameters.Add("@MODIFYUSERID", SqlDbType.VarChar, 20, "MODIFYUSERID")
                .Parameters.Add("@MODIFYDTTM", SqlDbType.DateTime, 8, "MODIFYDTTM")
            End With
            sqlAdapter.UpdateCommand = cmd

            'DeleteCommand
            cmd = New SqlCommand
            With cmd
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspAdjunctiveIncomeEligibility_Delete"
                .Parameters.Add("@ADJUNCTIVEID", SqlDbType.Int, 4, "ADJUNCTIVEID")
            End With
            sqlAdapter.DeleteCommand = cmd

            ' Update runs the insert command for Added rows, the update command for Modified rows
            ' and the delete command for Deleted rows. A failing row stops the call, and the error
            ' is rethrown below.
            sqlAdapter.Update(dsAdjunctiveEligibility, "AdjunctiveIncomeEligibility")

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
            End If
            sqlAdapter.Dispose()
        End Try
        Return dsAdjunctiveEligibility

    End Function
#End Region

    ''' <summary>
    ''' Fills IncomeContactAdjunctiveItem from the Find procedure, which is called with no
    ''' parameters.
    ''' </summary>
    Public Function GetAdjunctiveIDsFromContacts() As dsAdjEligibilityContact
        Dim sqlAdapter As New SqlDataAdapter
        Dim selectCommand As New SqlCommand
        Try
            Dim ds As New dsAdjEligibilityContact

            With selectCommand
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspIncomeContactAdjunctiveItem_Find"
            End With

            With sqlAdapter
                .SelectCommand = selectCommand
                .Fill(ds, "IncomeContactAdjunctiveItem")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            selectCommand.Dispose()
            sqlAdapter.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Fills IncomeContactAdjunctiveItem from the Select procedure without a state WIC id or screen
    ''' date.
    ''' </summary>
    Public Function GetAdjunctiveEligibilityContact() As dsAdjEligibilityContact
        Dim sqlAdapter As New SqlDataAdapter
        Dim selectCommand As New SqlCommand
        Try
            Dim ds As New dsAdjEligibilityContact

            With selectCommand
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspIncomeContactAdjunctiveItem_Select"
            End With

            With sqlAdapter
                .SelectCommand = selectCommand
                .Fill(ds, "IncomeContactAdjunctiveItem")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            selectCommand.Dispose()
            sqlAdapter.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same Select procedure as the unfiltered read, limited by a state WIC id sent as
    ''' VarChar(8).
    ''' </summary>
    Public Function GetAdjEligContactByStateWicID(ByVal StateWicID As String) As dsAdjEligibilityContact
        Dim sqlAdapter As New SqlDataAdapter
        Dim selectCommand As New SqlCommand
        Try
            Dim ds As New dsAdjEligibilityContact

            With selectCommand
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspIncomeContactAdjunctiveItem_Select"
                .Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8).Value = StateWicID
            End With

            With sqlAdapter
                .SelectCommand = selectCommand
                .Fill(ds, "IncomeContactAdjunctiveItem")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            selectCommand.Dispose()
            sqlAdapter.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the Select procedure with a screen date and, when StateWicID is not blank, a state WIC
    ''' id. A blank id omits the parameter and leaves the procedure to apply its own default.
    ''' </summary>
    Public Function GetAdjEligContactByStateWicIDandScreenDate(ByVal StateWicID As String, ByVal ScreenDate As Date) As dsAdjEligibilityContact
        Dim sqlAdapter As New SqlDataAdapter
        Dim selectCommand As New SqlCommand
        Try
            Dim ds As New dsAdjEligibilityContact

            With selectCommand
                .Connection = Me.SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "uspIncomeContactAdjunctiveItem_Select"
                If StateWicID.Trim.Length > 0 Then
                    .Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8).Value = StateWicID
                End If
                ' ToShortDateString drops the time, so a screen date of 3:45 PM on a given day is
                ' sent as midnight of that day.
                .Parameters.Add("@SCREENDATE", SqlDbType.DateTime, 8).Value = ScreenDate.ToShortDateString
            End With

            With sqlAdapter
                .SelectCommand = selectCommand
                ' The read is attached to the helper's transaction, so when one is open it sees
                ' that transaction's uncommitted income contact changes.
                .SelectCommand.Transaction = DBHelper.Transaction
                .Fill(ds, "IncomeContactAdjunctiveItem")
            End With

            Return ds

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            selectCommand.Dispose()
            sqlAdapter.Dispose()
        End Try
    End Function
#End Region

End Class
