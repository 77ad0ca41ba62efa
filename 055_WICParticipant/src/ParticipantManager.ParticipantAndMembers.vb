' Loads and saves WIC participant data for the ParticipantManager class, reading through the
' shared DBHelper inherited from BusinessManagerBase and, for member other info and waiting-list
' activation, through stored procedures. GetParticipant is the central read: it fetches the member
' first, then picks the certification, pregnancy, postpartum, child or woman data according to the
' member's WicStatusCode and certification ids, and finally attaches contacts, referrals, risk
' factors and food prescriptions. The save methods either join a transaction already open on
' DBHelper or, in SetMemberCertification and SaveMembers, open and commit their own. Almost every
' method ends by closing DBHelper's connection only when no transaction is open, so a caller
' holding a transaction keeps its connection across several of these calls.
Imports System.ServiceModel
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Breastfeeding
Imports Wic.FoodInstruments
Imports Wic.Common
Imports Wic.Utilities

Partial Public Class ParticipantManager
    Inherits Wic.Common.BusinessManagerBase

#Region "Constants"
#End Region

#Region "Participant"

    ''' <summary>
    ''' Get CertificationSummary
    ''' </summary>
    Public Function GetCertificationSummaryListItems(ByVal stateWicId As String) As CertificationSummaryListItems
        ' DBHelper.Search fills this collection in place using the mapping, filtered on an exact
        ' match of stateWicId; no matching rows leaves it empty rather than Nothing.
        Dim certificationSummaries As New Wic.Participant.CertificationSummaryListItems
        Dim filters As New Filters

        Try
            filters.Add(New Filter("stateWicId", OperatorType.Equal, stateWicId))
            DBHelper.Search(WIC.Participant.Mapping.CertificationSummaryListItemMapping.GetMappings, certificationSummaries, filters)
        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace, so the Catch adds nothing
            ' beyond letting the Finally run.
            Throw
        Finally
            filters = Nothing
            ' The connection is closed only outside a transaction; closing it inside one would
            ' break a caller that is still saving under that transaction.
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return certificationSummaries
    End Function

    ''' <summary>
    ''' Gets all the household members for given householdId
    ''' </summary>
    Public Function GetHouseholdMembers(ByVal householdId As String) As Members
        Dim filters As New Filters
        Dim membersOfHousehold As Members

        Try
            ' Whitespace-only ids such as "   " trim to length 0 and are rejected here, while a
            ' Nothing id fails earlier at Trim with a NullReferenceException.
            If householdId.Trim.Length = 0 Then
                Throw New Exception("HouseholdId is required. Operation cancelled.")
            End If

            membersOfHousehold = New Members

            filters.Add(New Filter("HouseholdId", OperatorType.Equal, householdId))
            ' Members are matched on HouseholdId alone, so the result holds every member of the
            ' household whatever their WIC status.
            DBHelper.Search(Mapping.MemberMapping.GetMappings, membersOfHousehold, filters)

        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return membersOfHousehold
    End Function

    ''' <summary>
    ''' This method returns all the participant related data which is required by load participant manager.
    ''' </summary>
    Public Function GetParticipant(ByVal stateWicId As String) As Participant
        Dim participant As Participant
        Dim certRiskFactors As CertRiskFactorListItems

        ' Assembly order matters: Member must be loaded first because its certification ids,
        ' WicStatusCode, HouseholdId, AgencyId and DateOfBirth drive every later lookup.
        Try
            participant = New Participant
            participant.StateWicId = stateWicId
            ' When no member exists for the id, the Else branch below returns at once, leaving a
            ' Participant with only StateWicId set and Member as Nothing.
            participant.Member = GetMember(stateWicId)

            If Not participant.Member Is Nothing Then

                ' A pending certification takes precedence: with PendingCertificationId 57 and
                ' CertificationId 40 the certification loaded is 57; with 0 and 40 it is 40; with
                ' both 0 Certification stays Nothing.
                If participant.Member.PendingCertificationId <> 0 Then
                    participant.Certification = GetCertification(participant.Member.PendingCertificationId)
                ElseIf participant.Member.CertificationId <> 0 Then
                    participant.Certification = GetCertification(participant.Member.CertificationId)
                End If

                participant.BloodworkItems = GetBloodworkItems(stateWicId)
                participant.AnthropContacts = GetAnthropContacts(stateWicId)

                If Not participant.Certification Is Nothing Then
                    If (participant.Certification.PregnancyId <> 0) Then
                        participant.Pregnancy = GetPregnancy(participant.Certification.PregnancyId)
                    End If

                    ' A linked PostpartumId is preferred; without one, breastfeeding and
                    ' non-breastfeeding members fall back to a lookup by StateWicId so the
                    ' postpartum data still loads.
                    If (participant.Certification.PostpartumId > 0) Then
                        participant.Postpartum = GetPostpartum(participant.Certification.PostpartumId)
                    ElseIf (participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.BreastFeeding Or _
                            participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                        'Get the data captured on related pregnancy certification hit remotely
                        participant.Postpartum = GetPostpartumByStatewicid(participant.Member.StateWicId)
                    End If
                Else
                    ' Same fallback as above for members with no certification at all, so a
                    ' breastfeeding woman without a certification still gets her postpartum
                    ' record.
                    If (participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.BreastFeeding Or _
                        participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                        'Get the data captured on related pregnancy certification hit remotely
                        participant.Postpartum = GetPostpartumByStatewicid(participant.Member.StateWicId)
                    End If
                End If
            Else
                ' Returning here still runs the Finally block, so the connection is closed as for
                ' any other exit.
                Return participant
                If participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant Then
                    'Get the data captured on related pregnancy certification hit remotely
                    participant.Pregnancy = GetPregnancy(participant.Member.StateWicId)
                ElseIf (participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.BreastFeeding Or _
                        participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.NonBreastFeeding) Then
                    'Get the data captured on related pregnancy certification hit remotely
                    participant.Postpartum = GetPostpartumByStatewicid(participant.Member.StateWicId)
                End If
            End If

            ' Infants and children get child data; every other status, including pregnant,
            ' breastfeeding and non-breastfeeding, is treated as a woman and also gets postpartum
            ' infants and pregnancy history.
            If participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant Or participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Child Then
                participant.Child = GetChild(stateWicId)
            Else
                participant.Woman = GetWoman(stateWicId)
                If Not participant.Postpartum Is Nothing Then
                    ' Postpartum infants are requested only when a postpartum record was found
                    ' above, since its PostpartumId is the key.
                    participant.PostPartumInfants = GetPostpartumInfants(participant.Postpartum.PostpartumId, "", "")
                End If
                participant.Pregnancies = GetPregnancies(stateWicId)
            End If

            participant.Household = GetHousehold(participant.Member.HouseholdId)
            participant.MemberOtherInfo = GetMemberOtherInfo(stateWicId, _
                            participant.Member.AgencyId, _
                            participant.Member.WicStatusCode)
            participant.IncomeContacts = GetIncomeContacts(participant.StateWicId)

            If participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Child Or participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant Then
                participant.ChildBfStoppedReasons = GetChildBfStopReasons(participant.Member.StateWicId)
            End If
            ' Postpartum infant stop reasons need both a postpartum record and a woman's status;
            ' an infant or child never reaches this call.
            If Not participant.Postpartum Is Nothing And (participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.BreastFeeding Or participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.NonBreastFeeding Or participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant) Then
                participant.PostpartumInfantBfStopReasons = GetPostpartumInfantBfStopReasons(participant.Postpartum.PostpartumId, -1)
            End If

            participant.EducationContacts = GetEducationContacts(participant.StateWicId)
            participant.PeerCounselorReferrals = GetPeerCounselorReferrals(participant.StateWicId)
            participant.DietIntakes = GetDietIntakeContacts(stateWicId)
            participant.DietRecommendations = GetDietRecommendations(stateWicId)
            If participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Child Or participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant Then
                participant.ImmunizationDoseItems = GetImmunizationDoses(participant.StateWicId)
            End If

            ' Certifications holds every certification for the participant, unlike Certification
            ' above, which is only the pending or current one.
            participant.Certifications = GetCertifications(stateWicId)

            ' if there is any certification story risk factor - get from every certificiation.
            If (participant.Certifications.Count > 0) Then
                participant.CertRiskFactorListItems = New CertRiskFactorListItems()
                Dim cert As Certification

                For Each cert In participant.Certifications
                    certRiskFactors = GetCertRiskFactorsListItems(cert.CertificationId)
                    participant.CertRiskFactorListItems.AddRange(certRiskFactors)
                Next
            End If

            'Bug 6135
            If Not participant.Certification Is Nothing Then
                ' These risk factors belong to the single pending or current certification chosen
                ' earlier, separate from the combined list built above.
                participant.CertificationRiskFactors = GetCertificationRiskFactors(participant.Certification.CertificationId)
            End If

            If participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Child Then
                participant.ImmunizationDoseItems = GetImmunizationDoses(participant.StateWicId)
            End If

            participant.GoalContacts = GetGoals(participant.StateWicId)

            'Get all food prescriptions
            Dim foodInstrumentsManager As FoodInstrumentsManager = New FoodInstrumentsManager

            ' Prescriptions are evaluated against today's date and the member's date of birth, so
            ' the same participant can return different prescriptions on different days.
            participant.FoodPrescriptions = foodInstrumentsManager.GetFoodPrescriptions(participant.StateWicId, Date.Today, participant.Member.DateOfBirth)

            'Just for bug case 4930
            If participant.Member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Pregnant Then
                ' A pregnant member with no certification has no PregnancyId to follow, so the
                ' pregnancy is found directly by StateWicId instead.
                If participant.Certification Is Nothing Then
                    Dim filters As New Filters
                    Dim preg As New Pregnancies
                    filters.Add(New Filter("StateWicId", OperatorType.Equal, participant.Member.StateWicId))
                    DBHelper.Search(Mapping.PregnancyMapping.GetMappings, preg, filters)
                    If preg.Count > 0 Then
                        ' Sorting descending on PregRecordedDate puts the most recently recorded
                        ' pregnancy first; with records from March and June, the June one becomes
                        ' participant.Pregnancy.
                        preg.Sort("PregRecordedDate", SortDirection.Descending)
                        participant.Pregnancy = preg.Item(0)
                    End If
                End If
            End If

            participant.OtherProgramContacts = GetOtherReferralContacts(participant.StateWicId)
            participant.ReferralContactListItems = GetReferralContacts(participant.StateWicId)
            participant.GsChangeHouseholdId = GetGsChangeHouseholdId(participant.StateWicId)
            participant.VenaContacts = GetVenaContacts(participant.StateWicId)
            participant.CertHistoryControl = GetParticipantCertHistoryControl(participant.StateWicId)
            participant.MidCertificationAssessment = GetMidCertificationAssessment(participant.StateWicId, 0)

        Catch ex As Exception
            Throw
        Finally
            ' The Finally runs on both normal and early returns, closing the connection only when
            ' no outer transaction is open.
            certRiskFactors = Nothing
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return participant
    End Function

    ''' <summary>
    ''' Get all children of a specified household.
    ''' </summary>
    Public Function GetHouseholdChildren(ByVal householdId As String) As Children
        Dim houseHoldChildren As Children

        Try
            ' Validated here as well as in GetHouseholdMembers so an empty id is rejected before
            ' any lookup.
            If householdId.Trim.Length = 0 Then
                Throw New Exception("HouseholdId is required. Operation cancelled.")
            End If

            Dim membersOfHousehold As Members = New Members
            membersOfHousehold = GetHouseholdMembers(householdId)

            houseHoldChildren = New Children
            Dim child As Business.Child

            ' Only Child and Infant members become Child objects; all other members of the
            ' household are skipped, so a household of adults returns an empty collection.
            For Each member As Business.Member In membersOfHousehold
                If member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Child Or member.WicStatusCode = Wic.Common.Enums.WicStatusCode.Infant Then
                    child = New Business.Child()
                    child.StateWicId = member.StateWicId
                    ' Each child is loaded one by one, keyed on the StateWicId copied from its
                    ' member, so a household with four children makes four separate loads.
                    DBHelper.Load(child)
                    houseHoldChildren.Add(child)
                End If
            Next

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return houseHoldChildren
    End Function

#End Region

#Region " Private methods "

    Public Sub SetMemberCertification(ByVal member As Member, ByVal certification As Business.Certification, ByVal transaction As System.Data.IDbTransaction)
        ' Tracks whether this method opened the transaction, so it commits or rolls back only what
        ' it owns and leaves a caller's transaction alone.
        Dim isInternalTransaction As Boolean = False

        Try
            ' A non-Nothing transaction means the caller owns commit and rollback; this method
            ' then saves through DBHelper without committing.
            If transaction Is Nothing Then
                DBHelper.BeginTrans()
                isInternalTransaction = True
            End If

            ' Applying a certification clears any pending certification, copies its dates and
            ' status onto the member, and reinstates the member by clearing termination and
            ' marking the certification valid.
            With member
                .PendingCertificationId = 0
                .CertificationId = certification.CertificationId
                .CertStartDate = certification.StartDate
                .WicStatusCode = certification.WicStatusCode
                .IsTerminated = False
                .TerminatedDate = Nothing
                .CertDueDate = certification.EndDate
                .HasValidCertification = True
            End With

            ' The member object is changed in memory before the save, so the caller's instance
            ' reflects the new certification even when the save fails.
            DBHelper.Save(member)

            If isInternalTransaction Then
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            ' Rollback is limited to the internally opened transaction; with a caller's
            ' transaction the exception is rethrown and the caller decides.
            If isInternalTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#End Region

#Region "Member Other Information"

    ' ----------------------------------------------------
    ' GetMemberOtherInfo()
    ' ----------------------------------------------------
    Public Function GetMemberOtherInfo(Optional ByVal pStateWicId As String = Nothing, Optional ByVal pAgencyId As String = Nothing, Optional ByVal pWicStatus As String = Nothing) As Business.MemberOtherInfo

        Try
            ' All three parameters are optional and passed to the stored procedure even when
            ' Nothing, leaving the procedure to handle absent values.
            Using cmd As New SqlClient.SqlCommand("dbo.uspParticipantGetMemberOtherInfo")
                cmd.CommandType = CommandType.StoredProcedure
                modSqlCommand.AddParameter(cmd, "@pStateWicId", pStateWicId)
                modSqlCommand.AddParameter(cmd, "@pAgencyId", pAgencyId)
                modSqlCommand.AddParameter(cmd, "@pWicStatus", pWicStatus)

                Using dt As DataTable = modSqlCommand.ExecuteDataTable(cmd, DBHelper)
                    ' The returned table is translated into one MemberOtherInfo; the result may be
                    ' Nothing, which is why the key copy is guarded.
                    Dim memOtherInfo As Business.MemberOtherInfo = CType(Common.ObjectTranslator.toBusinessObject(dt, GetType(Business.MemberOtherInfo), Nothing), Business.MemberOtherInfo)
                    If Not memOtherInfo Is Nothing Then WIC.Common.modDBHelper.CopyCurrentKeysToOriginalKeys(memOtherInfo)
                    Return memOtherInfo
                End Using
            End Using

        Catch ex As Exception
            ' On failure the shared helper is rolled back and closed through modSqlCommand rather
            ' than through DBHelper directly as in the methods above.
            modSqlCommand.Rollback(DBHelper)
            Wic.Common.Utilities.Rethrow(ex)
        Finally
            modSqlCommand.Close(DBHelper)
        End Try
        ' Reached only when the Catch path completes without throwing, since the successful path
        ' returns inside the Using blocks.
        Return Nothing
    End Function

    ' ----------------------------------------------------
    ' SaveMemberOtherInfo()
    ' ----------------------------------------------------
    Public Function SaveMemberOtherInfo(ByVal moi As Business.MemberOtherInfo) As Business.MemberOtherInfo

        Try
            ' Nothing input, or an object with no changed property values, skips the database call
            ' entirely and is returned unchanged.
            If Not moi Is Nothing Then
                If moi.PropertyValuesHaveChanged() Then
                    Using cmd As New SqlClient.SqlCommand("dbo.uspParticipantSaveMemberOtherInfo")
                        cmd.CommandType = CommandType.StoredProcedure
                        modSqlCommand.AddParameter(cmd, "@pStateWicId", moi.StateWicId)
                        ' The modifying user is taken from Wic.Common.Utilities at save time, not
                        ' from the object being saved.
                        modSqlCommand.AddParameter(cmd, "@pModifyUserId", Wic.Common.Utilities.GetModifyUserID())

                        ' Six state caption/value pairs follow, then six local pairs, each sent as
                        ' a separate parameter numbered one to six.
                        modSqlCommand.AddParameter(cmd, "@pStateCaptionId1", moi.StateCaptionIdOne)
                        modSqlCommand.AddParameter(cmd, "@pStateValueId1", moi.StateValueIdOne)
                        modSqlCommand.AddParameter(cmd, "@pStateCaptionId2", moi.StateCaptionIdTwo)
                        modSqlCommand.AddParameter(cmd, "@pStateValueId2", moi.StateValueIdTwo)
                        modSqlCommand.AddParameter(cmd, "@pStateCaptionId3", moi.StateCaptionIdThree)
                        modSqlCommand.AddParameter(cmd, "@pStateValueId3", moi.StateValueIdThree)
                        modSqlCommand.AddParameter(cmd, "@pStateCaptionId4", moi.StateCaptionIdFour)
                        modSqlCommand.AddParameter(cmd, "@pStateValueId4", moi.StateValueIdFour)
                        modSqlCommand.AddParameter(cmd, "@pStateCaptionId5", moi.StateCaptionIdFive)
                        modSqlCommand.AddParameter(cmd, "@pStateValueId5", moi.StateValueIdFive)
                        modSqlCommand.AddParameter(cmd, "@pStateCaptionId6", moi.StateCaptionIdSix)
                        modSqlCommand.AddParameter(cmd, "@pStateValueId6", moi.StateValueIdSix)

                        modSqlCommand.AddParameter(cmd, "@pLocalCaptionId1", moi.LocalCaptionIdOne)
                        modSqlCommand.AddParameter(cmd, "@pLocalValueId1", moi.LocalValueIdOne)
                        modSqlCommand.AddParameter(cmd, "@pLocalCaptionId2", moi.LocalCaptionIdTwo)
                        modSqlCommand.AddParameter(cmd, "@pLocalValueId2", moi.LocalValueIdTwo)
                        modSqlCommand.AddParameter(cmd, "@pLocalCaptionId3", moi.LocalCaptionIdThree)
                        modSqlCommand.AddParameter(cmd, "@pLocalValueId3", moi.LocalValueIdThree)
                        modSqlCommand.AddParameter(cmd, "@pLocalCaptionId4", moi.LocalCaptionIdFour)
                        modSqlCommand.AddParameter(cmd, "@pLocalValueId4", moi.LocalValueIdFour)
                        modSqlCommand.AddParameter(cmd, "@pLocalCaptionId5", moi.LocalCaptionIdFive)
                        modSqlCommand.AddParameter(cmd, "@pLocalValueId5", moi.LocalValueIdFive)
                        modSqlCommand.AddParameter(cmd, "@pLocalCaptionId6", moi.LocalCaptionIdSix)
                        modSqlCommand.AddParameter(cmd, "@pLocalValueId6", moi.LocalValueIdSix)

                        modSqlCommand.ExecuteNonQueryUpdate(cmd, DBHelper)
                        ' Keys are copied only after the update succeeds, so a failed save leaves
                        ' the object's original keys as they were.
                        Wic.Common.modDBHelper.CopyCurrentKeysToOriginalKeys(moi)
                    End Using
                End If
            End If

        Catch ex As Exception
            modSqlCommand.Rollback(DBHelper)
            Wic.Common.Utilities.Rethrow(ex)
        Finally
            modSqlCommand.Close(DBHelper)
        End Try
        Return moi
    End Function

#End Region


#Region " **************** OTHER PARTICIPANT METHODS ********************** "

    ' Household
    ''' <summary>
    ''' Save the Household (recommended method)
    ''' </summary>
    Public Function SaveHousehold(ByVal houseHold As Household) As Household

        Try
            ' Saves within whatever transaction DBHelper has open; on its own it commits nothing
            ' and opens no transaction.
            DBHelper.Save(houseHold)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return houseHold
    End Function

    ' Household History
    Public Function SaveHouseholdHistory(ByVal houseHoldHistory As HouseholdHistory) As HouseholdHistory

        Try
            ' Same pattern as SaveHousehold: the save joins any open transaction and the history
            ' object is returned as passed in.
            DBHelper.Save(houseHoldHistory)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return houseHoldHistory
    End Function

    ''' <summary>
    ''' Save the Member (recommended method)
    ''' </summary>
    Public Function SaveMember(ByVal member As Member) As Member
        Try
            ' Unlike SetMemberCertification, this saves the member exactly as given and never
            ' opens its own transaction.
            DBHelper.Save(member)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return member
    End Function

#End Region

#Region " Child "

    '''<summary>
    '''Fetches the Waiting List Activation records to Activate the member.
    '''</summary>
    Public Sub SaveMembers()
        Try
            ' Every waiting-list item returned by the lookup is activated through one stored
            ' procedure call each.
            Dim wItems As WaitingListActivationListItems = GetWaitingListActivationListItems("")

            Dim cmdToMember As SqlClient.SqlCommand = Nothing
            ' A new command is built for each item, so each call carries only that item's
            ' StateWicId and the current DBHelper user.
            For Each wItem As WaitingListActivationListItem In wItems
                cmdToMember = Nothing
                cmdToMember = New SqlClient.SqlCommand("dbo.uspSaveMembers")
                cmdToMember.CommandType = System.Data.CommandType.StoredProcedure
                cmdToMember.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = wItem.StateWicId
                cmdToMember.Parameters.Add("@pUserId", SqlDbType.VarChar, 20).Value = DBHelper.User

                ' Inside a caller's transaction each item joins it and nothing is committed here;
                ' otherwise each item runs and commits in its own transaction, so with no outer
                ' transaction items processed before a failure stay committed.
                If DBHelper.inTransaction Then
                    cmdToMember.Transaction = DBHelper.Transaction
                    Wic.Common.DBUtil.ExecuteNonQuery(cmdToMember, DBHelper.DatabaseConnection)
                Else
                    ' BeginTrans both opens the transaction on DBHelper and returns it for the
                    ' command, so CommitTrans below ends that same transaction.
                    cmdToMember.Transaction = DBHelper.BeginTrans
                    Wic.Common.DBUtil.ExecuteNonQuery(cmdToMember, DBHelper.DatabaseConnection)
                    DBHelper.CommitTrans()
                End If
            Next
            wItems = Nothing
        Catch ex As Exception
            ' Rollback and Close go through Wic.Common.DBUtil here, unlike the DBHelper and
            ' modSqlCommand calls used elsewhere in this class.
            Wic.Common.DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' Close is called on every exit; how it treats a connection held by an outer
            ' transaction depends on DBUtil.
            Wic.Common.DBUtil.Close(DBHelper)
        End Try
    End Sub

#End Region

End Class
