' Handles waiting-list entries, pregnancy and postpartum saves, household lookups and moving a
' participant to another household. Most methods either go through DBHelper's Load, Save, Delete
' and Search calls, which are driven by entity keys, mapping objects and Filters, or run
' SqlCommands through DBUtil. They all share DBHelper's one connection and transaction. Most
' methods join an open transaction when DBHelper.inTransaction is set, and otherwise begin their
' own. The read methods close the connection only when no outer transaction holds it.
' SaveHouseholdChange must run its steps in order: it captures the old household, saves the new
' one, repoints the member and the related tables, logs the change, and only then queues an EBT
' record that uses the logged change's id.
Imports System.Data.OleDb
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports System.ServiceModel
Imports System.Data.SqlClient


Partial Public Class ParticipantManager

    Inherits BusinessManagerBase

#Region "IParticipantManager Implementation"

    ''' <summary>
    ''' Maps a racial code string to a RacialEthnicity value by exact string match. For example,
    ''' "207" returns Black_Or_African_Amer. Any code not listed, including an empty string, a
    ''' padded string or Nothing, falls to Case Else and returns White_Or_Caucasian.
    ''' </summary>
    Public Function DetermineEvneniaRacialIDFromRacialCode(ByVal RacialCode As String) As Integer
        Select Case RacialCode
            Case "999"
                Return RacialEthnicity.DeclineToAnswer
            Case "105"
                Return RacialEthnicity.Hispanic_Latno_Spanish_Heritage
            Case "205"
                Return RacialEthnicity.Americanspan_Ameri_Indian_AK_Native
            ' Named constants and literals are matched alike, so the value each constant holds
            ' decides which codes land in the Asian branch.
            Case RiskFactorCode103, "108", "203", "208"
                Return RacialEthnicity.Asian
            Case "102", "107", "112", "123", "202", "207", "212", "223"
                Return RacialEthnicity.Black_Or_African_Amer
            Case "104", RiskFactorCode113, RiskFactorCode114, RiskFactorCode115, "122", "124", "125", "130", "204", "213", "214", "215", "222", "224", "225", "230"
                Return RacialEthnicity.Native_Hawaiina_Pacific_Islander
            Case Else
                Return RacialEthnicity.White_Or_Caucasian
        End Select
    End Function

    ''' <summary>
    ''' Runs uspVerifyWaitingListCriteria and reads the "Result" column from the first row of the
    ''' first table. It returns True only when that value is 1.
    ''' </summary>
    Public Function VerifyWaitingListCriteria(ByVal wicStatusCode As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String) As Boolean
        Dim results As DataSet = New DataSet
        Dim queryResult As Integer = 0

        Dim sqlComm As SqlCommand = Nothing

        Try
            sqlComm = New SqlCommand("dbo.uspVerifyWaitingListCriteria")
            With sqlComm
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@wic_status_code", SqlDbType.Char, 1).Value = wicStatusCode
                .Parameters.Add("@date_of_birth", SqlDbType.DateTime).Value = dateOfBirth
                .Parameters.Add("@voc_document", SqlDbType.Bit).Value = hasVOCDocument
                .Parameters.Add("@state_wic_id", SqlDbType.VarChar, 8).Value = StateWicID

                ' Joins the caller's transaction if one is open; otherwise starts one so the
                ' procedure runs inside a transaction either way.
                If DBHelper.inTransaction Then
                    sqlComm.Transaction = DBHelper.Transaction
                Else
                    sqlComm.Transaction = DBHelper.BeginTrans
                End If

                results = DBUtil.ExecuteDataSet(sqlComm, DBHelper.DatabaseConnection)
                ' If the result set has no rows, Rows(0) throws; a DBNull Result fails the
                ' implicit conversion to Integer. Either way the catch rolls back and rethrows.
                queryResult = results.Tables(0).Rows(0)("Result")
                ' Commit runs on both paths, including when the command joined a transaction that
                ' was already open.
                DBHelper.CommitTrans()

            End With

        Catch ex As Exception
            ' A bare Throw after the rollback keeps the original stack trace for the caller.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            '   Close connection
            DBUtil.Close(DBHelper)
            If sqlComm IsNot Nothing Then
                sqlComm.Dispose()
            End If
        End Try

        ' Any value other than 1, such as 0 or 2, gives False.
        If queryResult = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the same Pregnancy instance it was given, so whatever DBHelper.Save sets on it is
    ''' visible to the caller.
    ''' </summary>
    Public Function SavePregnancy(ByVal pregnancy As Pregnancy) As Pregnancy
        Try
            DBHelper.Save(pregnancy)

        Catch ex As Exception
            Throw
        Finally
            ' Leaves the connection open while an outer transaction is active, so a caller
            ' grouping several saves keeps its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return pregnancy

    End Function

    ''' <summary>
    ''' ByRef lets the caller's variable be passed through, but the method only saves the object and
    ''' never reassigns it.
    ''' </summary>
    Public Sub SavePostpartum(ByRef postpartum As Postpartum)
        Try
            DBHelper.Save(postpartum)

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    'US 6494: (3) Display existing household's setting
    Public Function GetHousehold(ByVal householdId As String) As Household
        ' Builds an empty Household keyed by householdId for DBHelper.Load to fill.
        Dim existingHousehold As New Household

        Try
            existingHousehold.HouseholdId = householdId

            DBHelper.Load(existingHousehold)
            ' A Household that still reports IsNew after Load is treated as not found, so the
            ' caller gets Nothing rather than a blank object.
            If existingHousehold.IsNew Then
                GetHousehold = Nothing
            Else
                GetHousehold = existingHousehold
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads the change record by its id and returns its OldHouseholdId. There is no IsNew check,
    ''' so an unknown id returns whatever the unloaded object holds.
    ''' </summary>
    Public Function GetOldHouseholdId(ByVal HouseholdChangeId As String) As String

        Dim householdIdChange As New HouseholdIdChange

        Try
            householdIdChange.HouseholdChangeId = HouseholdChangeId
            DBHelper.Load(householdIdChange)

            GetOldHouseholdId = householdIdChange.OldHouseholdId

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetWaitingListItems() As WaitingListItems
        Dim waitingListItems As New WaitingListItems

        Try
            ' No filters are passed, so the result holds every row the waiting-list mapping
            ' yields.
            DBHelper.Search(Mapping.WaitingListItemMapping.GetMappings, waitingListItems)

        Catch ex As Exception
            'throw the exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return waitingListItems
    End Function

    ''' <summary>
    ''' Sends every field of the entry to uspUpdateWaitingList and returns the same object. The
    ''' method does not read back any values the procedure may change.
    ''' </summary>
    Public Function SaveWaitingList(ByVal waitingList As WaitingList) As WaitingList
        Dim sqlComm As SqlCommand = Nothing
        Dim results As DataSet = New DataSet

        Try
            sqlComm = New SqlCommand("dbo.uspUpdateWaitingList")
            With sqlComm
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@state_wic_id", SqlDbType.VarChar, 8).Value = waitingList.StateWicId
                .Parameters.Add("@added_date", SqlDbType.DateTime).Value = waitingList.AddedDate

                'Pass a null value if the reason is an empty string
                If waitingList.ReasonRemoved.Trim = "" Then
                    .Parameters.Add("@reason_removed", SqlDbType.Char, 1).Value = DBNull.Value
                Else
                    .Parameters.Add("@reason_removed", SqlDbType.Char, 1).Value = waitingList.ReasonRemoved
                End If

                .Parameters.Add("@p_call_placed", SqlDbType.Bit).Value = waitingList.HasCallPlaced
                .Parameters.Add("@p_letter_sent", SqlDbType.Bit).Value = waitingList.HasLetterSent
                .Parameters.Add("@p_voc_document", SqlDbType.Bit).Value = waitingList.HasVocdocument

                'Pass a null value if the sort value is an empty string
                If waitingList.WicStatusSortValue.Trim = "" Then
                    .Parameters.Add("@wic_status_sort_value", SqlDbType.Char, 1).Value = DBNull.Value
                Else
                    .Parameters.Add("@wic_status_sort_value", SqlDbType.Char, 1).Value = waitingList.WicStatusSortValue
                End If

                'Pass a null value if the application date is not set
                If waitingList.ApplicationDate = Nothing Then
                    .Parameters.Add("@application_date", SqlDbType.DateTime).Value = DBNull.Value
                Else
                    .Parameters.Add("@application_date", SqlDbType.DateTime).Value = waitingList.ApplicationDate
                End If


                ' Flag parameters go as Bit values; Priority goes as a one-character Char.
                .Parameters.Add("@p_time_added", SqlDbType.Bit).Value = waitingList.IsAddedTime
                .Parameters.Add("@priority", SqlDbType.Char, 1).Value = waitingList.Priority
                .Parameters.Add("@p_update_record_id", SqlDbType.Bit).Value = waitingList.UpdateRecord
                .Parameters.Add("@user_id", SqlDbType.VarChar, 20).Value = waitingList.ModifyUserId

                ' Uses the same join-or-begin transaction pattern as VerifyWaitingListCriteria,
                ' followed by a commit.
                If DBHelper.inTransaction Then
                    sqlComm.Transaction = DBHelper.Transaction
                Else
                    sqlComm.Transaction = DBHelper.BeginTrans
                End If

                DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()

            End With

        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            '   Close connection
            DBUtil.Close(DBHelper)
            If sqlComm IsNot Nothing Then
                sqlComm.Dispose()
            End If
        End Try

        Return waitingList
    End Function

    ''' <summary>
    ''' Updates the letter and call flags on one waiting-list entry, and the member's
    ''' reinstate-notice flag, in one transaction so both saves commit or roll back together.
    ''' </summary>
    Public Sub SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As DateTime, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean)

        Dim waitinglist As New WaitingList
        Dim member As New Member

        Try
            ' A blank or whitespace-only id is rejected; a Nothing id throws on Trim instead. Both
            ' happen before BeginTrans.
            If stateWicId.Trim.Length = 0 Then Throw New Exception("stateWicId is required. Operation cancelled.")

            DBHelper.BeginTrans()

            waitinglist.StateWicId = stateWicId
            waitinglist.AddedDate = addedDate
            ' The entry is found by the pair StateWicId and AddedDate, so the same member can have
            ' several entries told apart by date.
            DBHelper.Load(waitinglist)

            waitinglist.HasLetterSent = hasLettersSent
            waitinglist.HasCallPlaced = hasCallPlaced
            DBHelper.Save(waitinglist)

            member.StateWicId = stateWicId
            DBHelper.Load(member)

            member.ReinstateNoticeQueued = isActivationNoticeQueued
            DBHelper.Save(member)

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' Closes the connection whenever it is open, without the inTransaction check that the
            ' read methods use.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Marks an entry as removed with a reason and clears the member's wait-list begin and end
    ''' dates.
    ''' </summary>
    Public Sub SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As DateTime, ByVal reasonRemoved As String)

        Dim waitingList As New WaitingList
        Dim member As Member

        Try
            If stateWicId.Trim.Length = 0 Then Throw New Exception("stateWicId is required. Operation cancelled.")

            waitingList.StateWicId = stateWicId
            waitingList.AddedDate = addedDate
            ' Both loads run before BeginTrans, so only the two saves are inside the transaction.
            DBHelper.Load(waitingList)

            waitingList.ReasonRemoved = reasonRemoved

            'Remove wait list begin date and end date from members table when removed from wait list
            member = New Member()
            member.StateWicId = stateWicId
            DBHelper.Load(member)
            ' Setting a date to Nothing stores that type's default value. How DBHelper persists
            ' that value decides what the columns end up holding.
            member.WaitListBeginDate = Nothing
            member.WaitListEndDate = Nothing

            DBHelper.BeginTrans()
            DBHelper.Save(waitingList)
            DBHelper.Save(member)
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one entry by StateWicId and AddedDate, and stamps the member with today's date as
    ''' WaitListEndDate and the given notice flag, all in one transaction.
    ''' </summary>
    Public Sub DeleteWaitingList(ByVal stateWicId As String, ByVal addedDate As DateTime, ByVal isActivationNoticeQueued As Boolean)

        Dim waitinglist As New WaitingList
        Dim member As New Member
        Try
            If stateWicId.Trim.Length = 0 Then Throw New Exception("stateWicId is required. Operation cancelled.")

            DBHelper.BeginTrans()

            waitinglist.StateWicId = stateWicId
            waitinglist.AddedDate = addedDate
            DBHelper.Load(waitinglist)
            DBHelper.Delete(waitinglist)

            member.StateWicId = stateWicId
            DBHelper.Load(member)

            member.ReinstateNoticeQueued = isActivationNoticeQueued
            ' Today carries no time part, so the end date is midnight of the current day.
            member.WaitListEndDate = Today
            DBHelper.Save(member)

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' With an id, it returns that member's activation items. Otherwise it returns every item whose
    ''' activation notice is queued.
    ''' </summary>
    Public Function GetWaitingListActivationListItems(ByVal stateWicId As String) As WaitingListActivationListItems
        Dim waitingListActivationListItems As New WaitingListActivationListItems()
        Dim filters As New Filters()

        Try
            ' In VB, Nothing compares equal to String.Empty, so a Nothing id also takes the
            ' queued-notice branch.
            If stateWicId <> String.Empty Then
                filters.Add(New Filter("STATEWICID", OperatorType.Equals, stateWicId), ComparerType.And)
            Else
                filters.Add(New Filter("ISACTIVATIONNOTICEQUEUED", OperatorType.Equals, True), ComparerType.And)
            End If

            DBHelper.Search(Mapping.WaitingListActivationListItemMapping.GetMappings, waitingListActivationListItems, filters)

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return waitingListActivationListItems

    End Function

    ''' <summary>
    ''' Returns the scalar from uspGetLowestUnservedPriority for the given date as a String.
    ''' </summary>
    Public Function GetLowestUnservedPriority(ByVal benefitsEligibleDate As DateTime) As String

        Dim lowestUnservedPriority As String

        Try

            Using sqlComm As SqlCommand = New SqlCommand("dbo.uspGetLowestUnservedPriority")
                With sqlComm
                    .CommandType = CommandType.StoredProcedure

                    .Parameters.Add("@pBenefitsEligibleDate", SqlDbType.DateTime).Value = benefitsEligibleDate

                    ' Joins an open transaction but never begins one, so outside a transaction the
                    ' query runs without one.
                    If DBHelper.inTransaction Then
                        sqlComm.Transaction = DBHelper.Transaction
                    End If

                    lowestUnservedPriority = DBUtil.ExecuteScalar(sqlComm, DBHelper.DatabaseConnection)

                End With
            End Using

        Catch ex As Exception
            ' The Using block has already disposed the command by the time this catch runs;
            ' rollback and close are left to DBUtil.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            '   Close connection
            DBUtil.Close(DBHelper)

        End Try

        Return lowestUnservedPriority

    End Function


    ''' <summary>
    ''' Returns every household-id change logged for one member.
    ''' </summary>
    Public Function GetHouseholdIdChanges(ByVal stateWicId As String) As HouseholdIdChanges
        Dim filters As New Filters()
        Dim householdIdChanges As New HouseholdIdChanges()

        Try
            ' VB string comparison treats Nothing as "", so a Nothing id is rejected here too.
            If stateWicId = "" Then
                Throw New Exception("StateWicId not specified.Operation cancelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.Equals, stateWicId), ComparerType.And)

            DBHelper.Search(Mapping.HouseholdIdChangeMapping.GetMappings, householdIdChanges, filters)

            Return householdIdChanges

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' householdId takes precedence; the address is used only when householdId is empty or Nothing,
    ''' and it must match exactly.
    ''' </summary>
    Public Function GetExistingHouseholds(ByVal householdId As String, ByVal address As String) As Households
        Dim filters As New Filters()
        Try
            Dim households As New Households()

            If householdId <> String.Empty Then
                filters.Add(New Filter("HouseholdId", OperatorType.Equals, householdId), ComparerType.And)
            Else
                filters.Add(New Filter("Address", OperatorType.Equals, address), ComparerType.And)
            End If

            DBHelper.Search(Mapping.HouseholdMapping.GetMappings, households, filters)

            Return households
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' certificationId takes precedence. Otherwise rows are filtered on TerminationDate, with
    ''' fromDate as the inclusive lower bound and toDate as the exclusive upper bound.
    ''' </summary>
    Public Function GetTerminationNoticeListItems(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String) As TerminationNoticeListItems
        Dim filters As New Filters()
        Try
            Dim terminationNoticeListItems As New TerminationNoticeListItems()

            If certificationId <> String.Empty Then
                filters.Add(New Filter("CertificationId", OperatorType.Equals, certificationId), ComparerType.And)

            Else
                filters.Add(New Filter("TerminationDate", OperatorType.GreaterThanOrEquals, fromDate), ComparerType.And)
                ' CDate throws on an empty or unparseable toDate. A toDate that parses to Date's
                ' default value adds no upper bound, leaving the range open-ended.
                If CDate(toDate) <> Nothing Then
                    filters.Add(New Filter("TerminationDate", OperatorType.LessThan, toDate), ComparerType.And)
                End If
            End If

            DBHelper.Search(Mapping.TerminationNoticeMapping.GetMappings, terminationNoticeListItems, filters)

            Return terminationNoticeListItems
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    'US 6494: (ALL)
    'US 7116
    Public Function SaveHouseholdChange(ByVal stateWicId As String, ByVal household As Household, ByVal reasonCode As String) As Household
        ' Moves a member to a household, creating it if new, and repoints related rows. It logs
        ' the change and may queue an EBT record; any failure rolls back the whole change.
        Dim member As New Member
        Dim oldHouseholdId As String
        Dim sqlstring As String
        Dim householdIdChange As New HouseholdIdChange
        Dim gsChangeHouseHoldId As New GsChangeHouseholdId
        Dim clinicId As String
        Dim ebtSetting As String

        Try
            ' The member is read before BeginTrans, and its current HouseholdId is kept as the old
            ' id for the change log.
            member = GetMember(stateWicId)
            oldHouseholdId = member.HouseholdId

            DBHelper.BeginTrans()

            ' A new household is saved first so its HouseholdId exists before the member and the
            ' other tables point to it.
            If household.IsNew() Then
                household = SaveHousehold(household)
            End If

            member.HouseholdId = household.HouseholdId
            member = SaveMember(member)

            'save new household for classenrollment table
            sqlstring = " UPDATE classenrollment"
            sqlstring += " SET householdid = @householdId,"
            sqlstring += " modifyuserid = @userId,"
            sqlstring += " modifydttm = @modifyDttm"
            sqlstring += " WHERE statewicid = @stateWicId"
            ' ExecuteHouseholdUpdate uses DBHelper.Transaction, so this update and the two below
            ' commit or roll back with the member save.
            ExecuteHouseholdUpdate(sqlstring, household.HouseholdId, stateWicId)

            'save new household for ALERT table
            sqlstring = " UPDATE ALERT"
            sqlstring += " SET HouseholdID = @householdId,"
            sqlstring += " ModifyUserID = @userId,"
            sqlstring += " ModifyDttm = @modifyDttm"
            sqlstring += " WHERE Statewicid = @stateWicId"
            ExecuteHouseholdUpdate(sqlstring, household.HouseholdId, stateWicId)

            'save new household for appointment table
            sqlstring = " UPDATE appointment"
            sqlstring += " SET householdid = @householdId,"
            sqlstring += " modifyuserid = @userId,"
            sqlstring += " modifydttm = @modifyDttm"
            sqlstring += " WHERE statewicid = @stateWicId"
            ExecuteHouseholdUpdate(sqlstring, household.HouseholdId, stateWicId)

            'save new entry to household_id_change table for gsChangeHouseholdId
            householdIdChange.StateWicId = stateWicId
            householdIdChange.AgencyId = member.AgencyId
            householdIdChange.OldHouseholdId = oldHouseholdId
            householdIdChange.NewHouseholdId = household.HouseholdId
            householdIdChange.ChangeReasonCode = reasonCode
            ' This save must come before the EBT step, which reads
            ' householdIdChange.HouseholdChangeId.
            DBHelper.Save(householdIdChange)

            clinicId = member.ClinicId
            ' The member's ClinicId is used as the ServiceSiteId for the lookup.
            sqlstring = "select FoodDeliverySystemEbt from ServiceSite where AgencyId = @agencyId and ServiceSiteId = @serviceSiteId"

            Using sqlComm As New SqlCommand(sqlstring)
                sqlComm.Parameters.AddWithValue("@agencyId", If(householdIdChange.AgencyId, String.Empty))
                sqlComm.Parameters.AddWithValue("@serviceSiteId", If(clinicId, String.Empty))
                sqlComm.Transaction = DBHelper.Transaction
                ' Convert.ToString turns a DBNull or missing result into "", so an unknown service
                ' site counts as not EBT.
                ebtSetting = Convert.ToString(DBUtil.ExecuteScalar(sqlComm, DBHelper.DatabaseConnection))
            End Using
            ' Only "Y", in either case, queues the EBT record; any other value skips it.
            If String.Equals(ebtSetting, "Y", StringComparison.OrdinalIgnoreCase) Then

                'save new entry to GsChangeHouseholdId for whitebus interface
                With gsChangeHouseHoldId
                    ' CInt throws if stateWicId is not numeric, which rolls back the entire
                    ' household change.
                    .StateWicId = CInt(stateWicId)
                    .HouseholdChangeEbtId = householdIdChange.HouseholdChangeId
                    .IsDetermineNewHouseholdDone = False
                    DBHelper.Save(gsChangeHouseHoldId)
                End With
            End If

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' Closes the connection without checking inTransaction, since this method owns its
            ' transaction.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return household

    End Function

    ''' <summary>
    ''' Runs a household UPDATE with four named parameters on the current transaction. Nothing
    ''' values are sent as empty strings.
    ''' </summary>
    Private Sub ExecuteHouseholdUpdate(ByVal sqlstring As String, ByVal householdId As String, ByVal stateWicId As String)
        Using sqlComm As New SqlCommand(sqlstring)
            sqlComm.Parameters.AddWithValue("@householdId", If(householdId, String.Empty))
            sqlComm.Parameters.AddWithValue("@userId", If(DBHelper.User, String.Empty))
            ' Each call takes its own Now, so the three tables can get slightly different modify
            ' times.
            sqlComm.Parameters.AddWithValue("@modifyDttm", Now)
            sqlComm.Parameters.AddWithValue("@stateWicId", If(stateWicId, String.Empty))
            sqlComm.Transaction = DBHelper.Transaction
            DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
        End Using
    End Sub

    'US 2929: Display Certified Proxies Data
    Public Function SaveSignatureListItems(ByVal signatureListItems As SignatureListItems) As SignatureListItems
        ' One Signature is created before the loop, so every certification found receives the same
        ' SignatureId value.
        Dim signature As New Signature()

        Try
            For Each signatureListItem As SignatureListItem In signatureListItems
                ' CInt throws on a non-numeric CertificationId, which stops the loop;
                ' certifications saved earlier in the loop stay saved.
                Dim certification As Certification = GetCertification(CInt(signatureListItem.CertificationId))
                ' Items whose certification is not found are skipped without error.
                If certification IsNot Nothing Then
                    certification.SignatureId = signature.SignatureId
                    SaveCertification(certification)
                End If
            Next
        Catch ex As Exception
            Throw
        End Try

        ' Returns the list it was given, unchanged.
        Return signatureListItems
    End Function

#End Region

End Class
