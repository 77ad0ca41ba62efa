' Holds ParticipantManager's reference lookups, eligibility-profile saves, risk-factor and batch
' participant updates, the survey-item in-use check, and the EBT household account status calls.
' Most database methods follow the same pattern. They build a stored-procedure command and run it
' against the shared DBHelper. On failure they roll back and rethrow, and the Finally block closes
' the connection. UpdateWLEligibilityProfile is the only method that begins and commits a
' transaction, and it joins one already open on DBHelper instead when there is one. The two EBT
' methods touch no database here: they load connection info, send a serialized status query
' through a QUALATIATransaction, and read the status from the deserialized reply.
Imports sWIC = WIC.Common.DBUtil
Imports WIC.Common
Imports Ralrivel.PrineTix
Imports SBFS = WIC.Common.SBFSUtility
Imports WIC.Common.AllFilters
Imports System.ServiceModel
Imports System.ServiceModel.Description

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region " Private Variables "
#End Region

#Region " Public Functions "

    ''' <summary>
    ''' The DataSet created below is replaced by the one DBHelper returns, so the caller receives
    ''' the procedure's result sets as they are. On failure nothing is returned and the exception
    ''' reaches the caller.
    ''' </summary>
    Public Function GetPriorityWICStatusReferences(ByVal WLEligibilityProfileID As Integer) As DataSet

        ' Purpose:  Get a list of all main WIC case statuses
        ' Inputs:   WLEligibilityProfileID
        ' Outputs:  DataSet containing all main WIC case statuses
        ' Calls:    n/a
        ' Called By:
        '           GetCodeTables.aspx.vb --> GetCodeTables --> GetPriorityWICStatusReferences 

        Dim returnData As New DataSet

        Try

            'Retrieve data from database
            returnData = DBHelper.ExecuteDataSet("exec GetPriorityWICStatusReferences " & WLEligibilityProfileID.ToString())

        Catch ex As Exception

            ' A bare Throw rethrows the same exception with its original stack trace, and the
            ' Finally below still runs as it propagates.
            Throw

        Finally

            ' The connection is closed only when DBHelper has no open transaction, so a caller
            ' that has a transaction running keeps its connection.
            If DBHelper.inTransaction = False AndAlso
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        Return returnData

    End Function

    ''' <summary>
    ''' Saves the profile row first, then writes every criterion row with the profile id the
    ''' procedure returned, all under one transaction. That transaction is either the caller's open
    ''' one or a new one begun here.
    ''' </summary>
    Public Sub UpdateWLEligibilityProfile(WaitingListEligibilityProfile As WaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria As DataTable, UserID As String)

        ' Purpose:  Updates WaitingList Eligibility Profiles.
        ' Inputs:   Information from the Eligibility Profiles page, such as the profile and profile criteria.
        '           UserID of person performing the function action.
        ' Outputs:  Either an updated or added profile and profile criteria.
        ' Calls:    nothing
        ' Called By: 
        '           AddEditWLEligibilityProfile.aspx-->btnSave_Click()

        Dim saveWaitingListEligibilityProfileCommand As SqlClient.SqlCommand = Nothing
        Dim saveWaitingListEligibilityProfileResult As DataSet = New DataSet
        Dim saveWaitingListEligibilityProfileCriteriaSql As String
        ' The id comes from the procedure's result, not from the incoming profile, so the criteria
        ' are linked to whatever row the procedure saved.
        Dim profileRowID As Integer
        Dim profileCriteriaDataSet As DataSet = New DataSet
        ' This is set only when this method begins the transaction, and it decides both the commit
        ' and the rollback below.
        Dim ownsTransaction As Boolean = False


        Try
            'Get saveWaitingListEligibilityProfileCommand
            saveWaitingListEligibilityProfileCommand = New SqlClient.SqlCommand("dbo.uspUpdateWaitingListEligibilityProfile")
            ' The profile parameters are typed (Int, DateTime, Bit, VarChar of 20), unlike the
            ' criterion parameters below, which are all passed as text.
            saveWaitingListEligibilityProfileCommand.CommandType = CommandType.StoredProcedure

            'Add parameters
            saveWaitingListEligibilityProfileCommand.Parameters.Add("@wl_eligibility_profile_id", SqlDbType.Int).Value = WaitingListEligibilityProfile.WLEligibilityProfileID
            saveWaitingListEligibilityProfileCommand.Parameters.Add("@effective_date", SqlDbType.DateTime).Value = WaitingListEligibilityProfile.EffectiveDate
            saveWaitingListEligibilityProfileCommand.Parameters.Add("@expiration_date", SqlDbType.DateTime).Value = WaitingListEligibilityProfile.ExpirationDate
            saveWaitingListEligibilityProfileCommand.Parameters.Add("@lowest_unserved_priority", SqlDbType.Int).Value = WaitingListEligibilityProfile.LowestUnServedPriority
            saveWaitingListEligibilityProfileCommand.Parameters.Add("@voc_document", SqlDbType.Bit).Value = WaitingListEligibilityProfile.VOCDocument
            saveWaitingListEligibilityProfileCommand.Parameters.Add("@user_id", SqlDbType.VarChar, 20).Value = UserID

            ' The transaction is attached before the first execute, so the profile write and every
            ' criterion write share one unit of work.
            If DBHelper.inTransaction = True Then
                saveWaitingListEligibilityProfileCommand.Transaction = DBHelper.Transaction
            Else
                saveWaitingListEligibilityProfileCommand.Transaction = DBHelper.BeginTrans()
                ownsTransaction = True
            End If

            ' The command runs on DBHelper's connection with the transaction set above. The result
            ' must hold at least one table with one row.
            saveWaitingListEligibilityProfileResult = sWIC.ExecuteDataSet(saveWaitingListEligibilityProfileCommand, DBHelper.DatabaseConnection)
            ' The value is read from the first row of the first table and converted implicitly to
            ' Integer. If the procedure returns no rows, the indexing fails and the Catch rolls
            ' back.
            profileRowID = saveWaitingListEligibilityProfileResult.Tables(0).Rows(0)("WLEligibilityProfileID")

            ' Rows are written in table order. An empty criteria table still saves and commits the
            ' profile on its own.
            For Each profileWaitingListEligibilityProfileCritierion As DataRow In WaitingListEligibilityProfileCriteria.Rows


                'Set saveWaitingListEligibilityProfileCriteriaSql
                saveWaitingListEligibilityProfileCriteriaSql = "exec uspUpdateWaitingListEligibilityCriteria @WLEligibilityCriteriaID,@WLEligibilityProfileID,@AgeCategoryID,@WicStatus,@Priority,@EffectiveDate,@ExpirationDate,@Active,@UserID"

                'Execute saveWaitingListEligibilityProfileCriteriaSQL
                Using saveWaitingListEligibilityProfileCriteriaCommand As New SqlClient.SqlCommand(saveWaitingListEligibilityProfileCriteriaSql, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection), saveWaitingListEligibilityProfileCommand.Transaction)
                    ' Each column value is sent as a string. A DBNull column becomes an empty
                    ' string, so converting it to a date, number or flag is left to the procedure.
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@WLEligibilityCriteriaID", profileWaitingListEligibilityProfileCritierion("WLEligibilityCriteriaID").ToString())
                    ' Every criterion gets the same profile id, so one call cannot spread criteria
                    ' across profiles.
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@WLEligibilityProfileID", profileRowID)
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@AgeCategoryID", profileWaitingListEligibilityProfileCritierion("AGECATEGORYID").ToString())
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@WicStatus", profileWaitingListEligibilityProfileCritierion("WICSTATUS").ToString())
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@Priority", profileWaitingListEligibilityProfileCritierion("Priority").ToString())
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@EffectiveDate", profileWaitingListEligibilityProfileCritierion("EffectiveDate").ToString)
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@ExpirationDate", profileWaitingListEligibilityProfileCritierion("ExpirationDate").ToString())
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@Active", profileWaitingListEligibilityProfileCritierion("Active").ToString())
                    ' A Nothing user id is replaced by an empty string, so the parameter always
                    ' carries a value.
                    saveWaitingListEligibilityProfileCriteriaCommand.Parameters.AddWithValue("@UserID", If(UserID, String.Empty))
                    saveWaitingListEligibilityProfileCriteriaCommand.ExecuteNonQuery()
                End Using

            Next

            ' Commits only a transaction begun here; one already open on DBHelper is left to its owner.
            If ownsTransaction Then
                DBHelper.CommitTrans()
            End If

        Catch

            ' Any failure, in the profile or in any criterion, rolls back every row written so far
            ' in a transaction begun here; a joined transaction is left to its owner.
            If ownsTransaction Then
                sWIC.Rollback(DBHelper)
            End If
            ' The exception is rethrown after any rollback, so the caller sees the original
            ' failure.
            Throw

        Finally
            ' This runs after a commit, a rollback or a rethrow alike.
            sWIC.Close(DBHelper)
            If saveWaitingListEligibilityProfileCommand IsNot Nothing Then
                ' The profile command is created outside a Using block, so it is disposed here. It
                ' is Nothing only if its constructor failed.
                saveWaitingListEligibilityProfileCommand.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Update participants' risk factor categoies.
    ''' </summary>
    Public Sub UpdateRiskFactorCategories(pCertificationId As Integer, pWicStatus As String, pAgeCategory As String, pAmountBreastfeeding1 As String, pAmountBreastfeeding2 As String)

        Try

            ' Every argument reaches the procedure unchanged. The modifying user id is read from
            ' Common.Utilities at call time, not supplied by the caller.
            Using cmd As New SqlClient.SqlCommand("dbo.uspCertContactUpdateRiskFactorCategories")
                cmd.CommandType = CommandType.StoredProcedure

                AddParameter(cmd, "@pCertificationId", pCertificationId)
                AddParameter(cmd, "@pModifyUserId", Common.Utilities.GetModifyUserID())
                AddParameter(cmd, "@pWicStatus", pWicStatus)
                AddParameter(cmd, "@pAgeCategory", pAgeCategory)
                AddParameter(cmd, "@pAmountBreastfeeding1", pAmountBreastfeeding1)
                AddParameter(cmd, "@pAmountBreastfeeding2", pAmountBreastfeeding2)

                ExecuteNonQueryUpdate(cmd, DBHelper)
            End Using

        Catch ex As Exception
            ' Any failure in building or running the command rolls back before rethrowing. The
            ' Finally then closes DBHelper on both paths.
            Rollback(DBHelper)

            Common.Utilities.Rethrow(ex)
        Finally
            Close(DBHelper)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the procedure's scalar result as text. The Boolean is converted implicitly to
    ''' String, so the caller gets "True" or "False".
    ''' </summary>
    Public Function SurveyItemIsInUse(
                         pStateUseCodeID As String,
                         pStateUseCaptionID As String,
                         pLocalUseCodeID As String,
                         pLocalUseCaptionID As String) As String

        ' Purpose:  Calls the stored procedure SurveyItemIsInUse,
        '           and finds out if a survey item is in use by a survey
        ' Inputs:   ID's for the parent and child for each of the 4 item types
        ' Outputs:  True/False value
        ' Calls:    uspSurveyItemIsInUse
        ' Called By: DeleteQuestionnaireItem.aspx

        Dim isInUse As Boolean

        Try

            Using cmd As New SqlClient.SqlCommand("dbo.uspSurveyItemIsInUse")

                cmd.CommandType = CommandType.StoredProcedure

                ' Each id is sent only when it is non-empty and numeric. For example, "12" is sent
                ' as 12, while "" or "abc" leaves that parameter off for the procedure to handle.
                If Not String.IsNullOrEmpty(pStateUseCodeID) AndAlso IsNumeric(pStateUseCodeID) Then
                    ' CInt rounds a numeric string with a fraction, so "1.5" becomes 2. A number
                    ' beyond Integer range throws OverflowException, which is caught below.
                    AddParameter(cmd, "@pStateUseCodeID", CInt(pStateUseCodeID))
                End If

                If Not String.IsNullOrEmpty(pStateUseCaptionID) AndAlso IsNumeric(pStateUseCaptionID) Then
                    AddParameter(cmd, "@pStateUseCaptionID", CInt(pStateUseCaptionID))
                End If

                If Not String.IsNullOrEmpty(pLocalUseCodeID) AndAlso IsNumeric(pLocalUseCodeID) Then
                    AddParameter(cmd, "@pLocalUseCodeID", CInt(pLocalUseCodeID))
                End If

                If Not String.IsNullOrEmpty(pLocalUseCaptionID) AndAlso IsNumeric(pLocalUseCaptionID) Then
                    AddParameter(cmd, "@pLocalUseCaptionID", CInt(pLocalUseCaptionID))
                End If

                ' A zero result gives False and any other number gives True. A DBNull result fails
                ' the CBool conversion and goes to the Catch.
                isInUse = CBool(ExecuteScalar(cmd, DBHelper))

            End Using

        Catch ex As Exception
            Rollback(DBHelper)

            Common.Utilities.Rethrow(ex)
        Finally
            Close(DBHelper)
        End Try

        ' If the Try fails, the exception is rethrown and this line is never reached.
        Return isInUse

    End Function

    ''' <summary>
    ''' Sends one account-status inquiry for the household and returns the status held by the
    ''' account object afterwards. Nothing here catches exceptions, so failures in loading, sending
    ''' or checking reach the caller.
    ''' </summary>
    Public Function IsEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, clinicId As String, agencyId As String, Optional isComplianceBuy As Boolean = False) As Boolean

        Dim prineTixInfo As String = String.Empty
        Dim responseMessage As String = String.Empty
        Dim ebtHouseholdAccount As EBTHouseholdAccount
        Dim qualatiaConnectionInfo As QUALATIAConnectionInfo
        Dim qualatiaTransaction As QUALATIATransaction
        Dim qualatiaTransactionOutcome As QUALATIATransactionOutcome
        Dim dsQualatiaTransactionOutcome As dsQUALATIATransactionOutcome
        Dim dsEbtHouseholdAccount As dsEBTHouseholdAccount
        Dim dsQualatiaConnectionInfo As dsQUALATIAConnectionInfo

        dsQualatiaConnectionInfo = New dsQUALATIAConnectionInfo
        dsEbtHouseholdAccount = New dsEBTHouseholdAccount
        dsQualatiaTransactionOutcome = New dsQUALATIATransactionOutcome

        ' The three helpers are each wrapped around a new, empty typed DataSet. The transaction
        ' object needs none.
        qualatiaConnectionInfo = New QUALATIAConnectionInfo(dsQualatiaConnectionInfo)
        ebtHouseholdAccount = New EBTHouseholdAccount(dsEbtHouseholdAccount, computerName)
        qualatiaTransactionOutcome = New QUALATIATransactionOutcome(dsQualatiaTransactionOutcome)
        qualatiaTransaction = New QUALATIATransaction

        ' Connection info must be loaded first, because both the serializer and the sender below
        ' take it as an argument.
        qualatiaConnectionInfo.LoadConnectionInfo()
        ' The account object's own PrimaryIndicator is passed back into its serializer, together
        ' with the clinic, agency and compliance-buy flag.
        prineTixInfo = ebtHouseholdAccount.GetSerializedQUALATIAAccountStatusQueryMessage(householdID, ebtHouseholdAccount.PrimaryIndicator, qualatiaConnectionInfo, clinicId, agencyId, isComplianceBuy)
        ' The inquiry goes out under AcctInquirySOAPAction, with the account object's UserID and
        ' the caller's computer name.
        responseMessage = qualatiaTransaction.SendOnlineTransaction(prineTixInfo, "3600", ebtHouseholdAccount.UserID, computerName, qualatiaConnectionInfo.AcctInquirySOAPAction, qualatiaConnectionInfo, householdID)
        ' The reply is deserialized by the account object itself. The outcome returned replaces
        ' the one created above.
        qualatiaTransactionOutcome = ebtHouseholdAccount.DeserializeQUALATIAAccountSetupResponse(responseMessage)

        ' The outcome is checked before the status is read, so the returned value always comes
        ' after this check.
        qualatiaTransactionOutcome.CheckForErrors()

        ' The status is read from the same account object that built the query and deserialized
        ' the reply.
        Return ebtHouseholdAccount.HouseholdAccountStatusActive

    End Function

    ''' <summary>
    ''' Makes the same inquiry as IsEBTHouseholdAccountStatusActive, then sends a Modify setup
    ''' message only when the reported status differs from IsActive.
    ''' </summary>
    Public Sub SetEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal IsActive As Boolean, clinicId As String, agencyId As String, Optional isComplianceBuy As Boolean = False)

        Dim prineTixInfo As String = String.Empty
        Dim responseMessage As String = String.Empty
        Dim ebtHouseholdAccount As EBTHouseholdAccount
        Dim qualatiaConnectionInfo As QUALATIAConnectionInfo
        Dim qualatiaTransaction As QUALATIATransaction
        Dim qualatiaTransactionOutcome As QUALATIATransactionOutcome
        Dim dsQualatiaTransactionOutcome As dsQUALATIATransactionOutcome
        Dim dsEbtHouseholdAccount As dsEBTHouseholdAccount
        Dim dsQualatiaConnectionInfo As dsQUALATIAConnectionInfo

        dsQualatiaConnectionInfo = New dsQUALATIAConnectionInfo
        dsEbtHouseholdAccount = New dsEBTHouseholdAccount
        dsQualatiaTransactionOutcome = New dsQUALATIATransactionOutcome

        qualatiaConnectionInfo = New QUALATIAConnectionInfo(dsQualatiaConnectionInfo)
        ebtHouseholdAccount = New EBTHouseholdAccount(dsEbtHouseholdAccount, computerName)
        qualatiaTransactionOutcome = New QUALATIATransactionOutcome(dsQualatiaTransactionOutcome)
        qualatiaTransaction = New QUALATIATransaction

        qualatiaConnectionInfo.LoadConnectionInfo()
        ' Steps through the outcome check repeat the inquiry path of
        ' IsEBTHouseholdAccountStatusActive, so the comparison below uses the status the reply
        ' reports.
        prineTixInfo = ebtHouseholdAccount.GetSerializedQUALATIAAccountStatusQueryMessage(householdID, ebtHouseholdAccount.PrimaryIndicator, qualatiaConnectionInfo, clinicId, agencyId, isComplianceBuy)
        responseMessage = qualatiaTransaction.SendOnlineTransaction(prineTixInfo, "3600", ebtHouseholdAccount.UserID, computerName, qualatiaConnectionInfo.AcctInquirySOAPAction, qualatiaConnectionInfo, householdID)
        qualatiaTransactionOutcome = ebtHouseholdAccount.DeserializeQUALATIAAccountSetupResponse(responseMessage)

        qualatiaTransactionOutcome.CheckForErrors()

        ' For example, a reported True with IsActive False sends one Modify request. A reported
        ' True with IsActive True ends after the inquiry, so repeated calls with the same value
        ' make no further change.
        If ebtHouseholdAccount.HouseholdAccountStatusActive <> IsActive Then

            ' The status is set on the account object before serializing, so the Modify message
            ' carries the requested value.
            ebtHouseholdAccount.HouseholdAccountStatusActive = IsActive
            prineTixInfo = ebtHouseholdAccount.GetSerializedQUALATIAAccountSetupMessage(
                                   Common.Utilities.EBTHouseholdAccountActionCode.Modify,
                                   qualatiaConnectionInfo,
                                   clinicId,
                                   agencyId,
                                   isComplianceBuy,
                                   False)
            ' This second send uses AcctReqSOAPAction rather than the inquiry action, and reuses
            ' the same connection info and transaction object.
            responseMessage = qualatiaTransaction.SendOnlineTransaction(prineTixInfo, "3600", ebtHouseholdAccount.UserID, computerName, qualatiaConnectionInfo.AcctReqSOAPAction, qualatiaConnectionInfo, householdID)
            qualatiaTransactionOutcome = ebtHouseholdAccount.DeserializeQUALATIAAccountSetupResponse(responseMessage)

            ' The Modify reply gets its own check, so a rejected change surfaces even though the
            ' inquiry succeeded.
            qualatiaTransactionOutcome.CheckForErrors()

        End If



    End Sub


    ''' <summary>
    ''' Pushes one participant row to the batch update procedure. Identity, clinic, agency, status
    ''' and flag values are always sent, while date and note values are sent only when supplied.
    ''' </summary>
    Public Sub UpdateParticipantForBatch(
                                     StateWicId As String,
                                     HouseHoldId As String,
                                     LastName As String,
                                     FirstName As String,
                                     MiddleInitial As String,
                                     City As String,
                                     Clinic As String,
                                     DOB As String,
                                     LastLdtu As String,
                                     Category As String,
                                     CertEndDate As String,
                                     MidCertDueDate As String,
                                     IssuanceFrequency As String,
                                     LastNutEdu As String,
                                     LastAnthrop As String,
                                     LastBloodWork As String,
                                     Ready As String,
                                     Issues As String,
                                     CertStartDate As String,
                                     ClinicId As String,
                                     AgencyId As String,
                                     CertTermReason As String,
                                     IsTermed As String,
                                     Issues2 As String,
                                     IsBatch As String,
                                     IsSelected As String,
                                     CertificationId As Decimal,
                                     PFDTU1 As String,
                                     FDTU1 As String,
                                     LDTU1 As String,
                                     FDTU2 As String,
                                     LDTU2 As String,
                                     FDTU3 As String,
                                     LDTU3 As String,
                                     FDTU4 As String,
                                     LDTU4 As String,
                                     SuggestedCuttoffDate As String
                                     )

        ' Purpose:    Updates a participantlist 
        ' Inputs:     All Data that has to update particiapntlist
        ' Outputs:    none
        ' Calls:      uspUpdateParticipantForBatch - updates participntlist for batch
        ' Called By:  UpdatePricipantForBatch.aspx --> UpdateParticipantForRead()

        Try

            Using cmd As New SqlClient.SqlCommand("dbo.uspUpdateParticipantForBatch")
                cmd.CommandType = CommandType.StoredProcedure

                ' These values are added unconditionally, so Nothing or empty text is handed to
                ' AddParameter as is.
                AddParameter(cmd, "@StateWicID", StateWicId)
                AddParameter(cmd, "@HouseHoldlD", HouseHoldId)
                AddParameter(cmd, "@LastName", LastName)
                AddParameter(cmd, "@FirstName", FirstName)
                ' Optional values are skipped when Nothing or empty. The procedure then receives
                ' no parameter at all for them rather than an empty string.
                If Not String.IsNullOrEmpty(MiddleInitial) Then
                    AddParameter(cmd, "@MiddleInitial", MiddleInitial)
                End If
                AddParameter(cmd, "@City", City)
                AddParameter(cmd, "@Clinic", Clinic)
                If Not String.IsNullOrEmpty(DOB) Then
                    AddParameter(cmd, "@DateOfBirth", DOB)
                End If
                If Not String.IsNullOrEmpty(LastLdtu) Then
                    AddParameter(cmd, "@LastLdtu", LastLdtu)
                End If
                AddParameter(cmd, "@Category", Category)
                If Not String.IsNullOrEmpty(CertEndDate) Then
                    AddParameter(cmd, "@CertEndDate", CertEndDate)
                End If

                If Not String.IsNullOrEmpty(MidCertDueDate) Then
                    AddParameter(cmd, "@MidCertDueDate", MidCertDueDate)
                End If
                AddParameter(cmd, "@IssueFrequency", IssuanceFrequency)
                If Not String.IsNullOrEmpty(LastNutEdu) Then
                    AddParameter(cmd, "@LastNutedu", LastNutEdu)
                End If
                If Not String.IsNullOrEmpty(LastAnthrop) Then
                    AddParameter(cmd, "@LastAnthrop", LastAnthrop)
                End If
                If Not String.IsNullOrEmpty(LastBloodWork) Then
                    AddParameter(cmd, "@LastBloodWork", LastBloodWork)
                End If

                AddParameter(cmd, "@Ready", Ready)
                If Not String.IsNullOrEmpty(Issues) Then
                    AddParameter(cmd, "@Issues", Issues)
                End If

                If Not String.IsNullOrEmpty(CertStartDate) Then
                    AddParameter(cmd, "@CertStartDate", CertStartDate)
                End If
                AddParameter(cmd, "@ClinicID", ClinicId)
                AddParameter(cmd, "@AgencyID", AgencyId)
                If Not String.IsNullOrEmpty(CertTermReason) Then
                    AddParameter(cmd, "@CertTermReason", CertTermReason)
                End If
                AddParameter(cmd, "@IsTermed", IsTermed)
                If Not String.IsNullOrEmpty(Issues2) Then
                    AddParameter(cmd, "@Issues2", Issues2)
                End If
                AddParameter(cmd, "@IsBatch", IsBatch)
                AddParameter(cmd, "@IsSelected", IsSelected)
                ' CertificationId is the only argument that is not a string, and it is always
                ' sent.
                AddParameter(cmd, "@CertificationId", CertificationId)
                If Not String.IsNullOrEmpty(PFDTU1) Then
                    AddParameter(cmd, "@PFDTU1", PFDTU1)
                End If
                If Not String.IsNullOrEmpty(FDTU1) Then
                    AddParameter(cmd, "@FDTU1", FDTU1)
                End If

                If Not String.IsNullOrEmpty(LDTU1) Then
                    AddParameter(cmd, "@LDTU1", LDTU1)
                End If

                If Not String.IsNullOrEmpty(FDTU2) Then
                    AddParameter(cmd, "@FDTU2", FDTU2)
                End If

                If Not String.IsNullOrEmpty(LDTU2) Then
                    AddParameter(cmd, "@LDTU2", LDTU2)
                End If

                If Not String.IsNullOrEmpty(FDTU3) Then
                    AddParameter(cmd, "@FDTU3", FDTU3)
                End If

                If Not String.IsNullOrEmpty(LDTU3) Then
                    AddParameter(cmd, "@LDTU3", LDTU3)
                End If

                If Not String.IsNullOrEmpty(FDTU4) Then
                    AddParameter(cmd, "@FDTU4", FDTU4)
                End If

                If Not String.IsNullOrEmpty(LDTU4) Then
                    AddParameter(cmd, "@LDTU4", LDTU4)
                End If

                If Not String.IsNullOrEmpty(SuggestedCuttoffDate) Then
                    AddParameter(cmd, "@SuggestedCuttoffDate", SuggestedCuttoffDate)
                End If

                ' Failures here and in building the parameters are rolled back and rethrown by the
                ' Catch. Close runs in the Finally either way.
                ExecuteNonQueryUpdate(cmd, DBHelper)
            End Using

        Catch ex As Exception
            Rollback(DBHelper)

            Common.Utilities.Rethrow(ex)
        Finally
            Close(DBHelper)
        End Try

    End Sub


    ''' <summary>
    ''' Removes a batch participant entry identified by household id, and by state WIC id when one
    ''' is given.
    ''' </summary>
    Public Sub DeleteParticipantForBatch(
                                    HouseHoldId As String,
                                    StateWicId As String
                                    )

        ' Purpose:    Delete a participant list by using hosuehold id and state wic id
        ' Inputs:     Houseole Id and state wic id
        ' Outputs:    none
        ' Calls:      uspDeleteParticipantForBatch - deletes a participnatlist for batch
        ' Called By:  UpdatePricipantForBatch.aspx --> btnDeletingCerts_Click

        Try

            Using cmd As New SqlClient.SqlCommand("dbo.uspDeleteParticipantForBatch")
                cmd.CommandType = CommandType.StoredProcedure

                ' Only Nothing skips the state id. Unlike the checks in UpdateParticipantForBatch,
                ' an empty string is still sent.
                If StateWicId IsNot Nothing Then
                    AddParameter(cmd, "@StateWicID", StateWicId)
                End If

                ' The household id is always sent, even when it is Nothing.
                AddParameter(cmd, "@HouseHoldlD", HouseHoldId)

                ExecuteNonQueryUpdate(cmd, DBHelper)
            End Using

        Catch ex As Exception
            ' Same failure handling as the other batch method: roll back, rethrow, and close in
            ' the Finally.
            Rollback(DBHelper)

            Common.Utilities.Rethrow(ex)
        Finally
            Close(DBHelper)
        End Try


    End Sub

#End Region

End Class
