' Loads participants for batch benefit issuance from stored procedures and keeps the HouseholdLock
' rows that go with a batch. GetParticipantsForBatchPreprocess reads one reader with many result
' sets in a fixed order. It first fills a typed dataset and builds member issuances keyed by
' StateWicId. Each later set then attaches its rows to those members, or to prescriptions and
' items, through string-keyed dictionaries. The count method calls the same procedure with a count
' flag, while GetParticipantsForBatch reads only the main rows from a different procedure. Every
' method except UnlockBatch closes the shared DBHelper connection in Finally unless a transaction
' is open.
Imports System.Text
Imports System.Data.SqlClient

Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports WIC.Common
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.MailMerge
Imports WIC.FoodInstruments
Imports WIC.Charting
Imports WIC.Utilities
Imports WIC.Breastfeeding
Imports WIC.CaseloadMgmt

#If TargetConfiguration = "EBTRegion" Or  TargetConfiguration = "Production" Then
Imports WIC.PrineTix.TransactionServices
#End If


Partial Public Class ParticipantManager
  Inherits BusinessManagerBase


  ''' <summary>
  ''' Result sets must come back in exactly this order: main rows, members, instrument sets,
  ''' postpartum infants, prescriptions, prescription items, item reasons, education contacts,
  ''' certifications. Each NextResult moves to the next one, so a reordered or missing set makes
  ''' later loops read the wrong columns.
  ''' </summary>
  Public Function GetParticipantsForBatchPreprocess(ByVal AgencyId As String, _
                ByVal ClinicId As String, _
                                  ByVal EndDate As String, _
                                  ByVal RowStart As Integer, _
                                  ByVal RowEnd As Integer, _
                                  ByVal TermIDs As String, _
                                  ByVal UserID As String, _
                                  ByVal IssuanceType As Integer, _
                                  ByVal HouseHoldId As String, _
                                  ByVal TodayDate As Date, _
                                  ByVal City As String, _
                                  ByVal ReadyStatus As String) As ParticipantsForBatch
    Try


      ' The object returned to the caller carries the debug exec text, the main dataset and the
      ' flat list of member issuances.
      Dim ParticipantsForBatch As New ParticipantsForBatch

      ' Built from the second result set and used only to attach child rows. Dictionary.Add throws
      ' on a repeated StateWicId, so the procedure must return each member once.
      Dim MIs As New Dictionary(Of String, MemberIssuance)
      ' Keyed by StateWicId followed directly by PrescriptionDate.ToShortDateString, with no
      ' separator. The short date follows the current culture, and the item and reason lookups
      ' build their keys the same way, so they match within one call.
      Dim DicPrescriptions As New Dictionary(Of String, FoodPrescription)
      ' Keyed by the prescription key with FoodItemId appended, which lets reason-code rows find
      ' their item.
      Dim DicItems As New Dictionary(Of String, FoodPrescriptionItem)

      Using sqlCmd As New SqlClient.SqlCommand("dbo.uspGetParticipantsForBatchPreprocess")
        ' Allows 300 seconds, compared with 90 for the count call, because this call returns every
        ' detail set.
        sqlCmd.CommandTimeout = 300
        sqlCmd.CommandType = CommandType.StoredProcedure

        Common.modSqlCommand.AddParameter(sqlCmd, "@pUserId", UserID)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pCertTermReason", TermIDs)
        ' AgencyId, HouseHoldId and City are sent only when non-empty, so otherwise the procedure
        ' receives no value for them at all.
        If AgencyId <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pAgencyID", AgencyId)
        End If

        Common.modSqlCommand.AddParameter(sqlCmd, "@pServiceSiteID", ClinicId)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pIssuanceType", IssuanceType)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pStartRow", RowStart)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pEndRow", RowEnd)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pLastLdtu", EndDate)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pToday", TodayDate)

        If HouseHoldId <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pHouseHoldId", HouseHoldId)
        End If

        If City <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pCity", City)
        End If

        ' Builds readable exec text such as "Exec dbo.uspGetParticipantsForBatchPreprocess"
        ' followed by a line break and "@pUserId = 'u1',@pCertTermReason = 't',", for the caller
        ' to inspect.
        ParticipantsForBatch.SQLDebug = "Exec "
        ParticipantsForBatch.SQLDebug += sqlCmd.CommandText + " " & vbCrLf

        For Each p As SqlClient.SqlParameter In sqlCmd.Parameters
          ParticipantsForBatch.SQLDebug &= p.ParameterName + " = '" & p.Value & "',"
        Next
        ' Drops the trailing comma. Several parameters are always added, so there is always at
        ' least one comma to remove.
        ParticipantsForBatch.SQLDebug = ParticipantsForBatch.SQLDebug.Substring(0, ParticipantsForBatch.SQLDebug.Length - 1)

        sqlCmd.Connection = SQLConnection

        Using drData As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()

          Dim dsGetParticipantsForBatch As New ds_uspGetParticipantsForBatch
          ParticipantsForBatch.MainDataSet = dsGetParticipantsForBatch
          ' The first result set goes row by row into the typed table through AddRow, here with
          ' True as its second argument.
          While drData.Read()
            dsGetParticipantsForBatch.dtGetParticipantsForBatch.AddRow(drData, True)
          End While

          drData.NextResult() 'To get member list.

          ' populate member issuances
          While drData.Read()
            Dim MI As New MemberIssuance

            DBHelper.Load(drData, MI)

            ' No DBNull check on this column, so a null IsMotherOfMultiples fails the cast and
            ' aborts the whole load.
            MI.IsMotherOfMultiples = CType(drData("IsMotherOfMultiples"), Boolean)
            ' Null date columns become #12:00:00 AM#, which is Date.MinValue, so callers test for
            ' that value instead of Nothing.
            MI.FirstFdtuForCertification = CType(IIf(IsDBNull(drData("FirstFdtuForCertification")), #12:00:00 AM#, drData("FirstFdtuForCertification")), Date)
            MI.GreaterThanMaxDOB = CType(IIf(IsDBNull(drData("GreaterThanMaxDOB")), #12:00:00 AM#, drData("GreaterThanMaxDOB")), Date)
            MI.PregnantBFVerfiedDate = CType(IIf(IsDBNull(drData("PregnantBFVerfiedDate")), #12:00:00 AM#, drData("PregnantBFVerfiedDate")), Date)
            MI.IsMultiGestationRF335Assigned = CType(IIf(IsDBNull(drData("IsMultiGestationRF335Assigned")), False, drData("IsMultiGestationRF335Assigned")), Boolean)
            ' A null BFAmtDuringPreg becomes the string "4" instead of an empty value.
            MI.BFAmtDuringPreg = CType(IIf(IsDBNull(drData("BFAmtDuringPreg")), "4", drData("BFAmtDuringPreg")), String)
            MI.IsExpectingMultipleBirths = CType(IIf(IsDBNull(drData("IsExpectingMultipleBirths")), False, drData("IsExpectingMultipleBirths")), Boolean)
            MI.DelayedBloodworkDate = CType(IIf(IsDBNull(drData("DelayedBloodworkDate")), #12:00:00 AM#, drData("DelayedBloodworkDate")), Date)
            Dim IsCurrentlyBatch As String = CType(IIf(IsDBNull(drData("IsCurrentlyBatch")), "N", drData("IsCurrentlyBatch")), String)
            ' Only "Y" gives True. "N", null (already mapped to "N") or any other text gives
            ' False.
            MI.IsCurrentlyBatch = If(IsCurrentlyBatch = "Y", True, False)


            MIs.Add(MI.StateWicId, MI)
            ' The same object is held both in the dictionary and in the returned list, so children
            ' attached through MIs show up in the list.
            ParticipantsForBatch.MemberIssuances.Add(MI)
          End While

          drData.NextResult() ' To get FoodInsturmentSets 

          ' Third set: food instrument set items, attached to their member's
          ' OriginaltempFiSetListItems.
          While drData.Read()
            Dim fisli As New FoodInstrumentSetListItem
            DBHelper.Load(drData, fisli)

            fisli.AllUnpaidInstrumentsVoided = CType(drData("AllUnpaidInstrumentsVoided"), Boolean)

            Dim WicId As String = fisli.StateWicId
            ' A child row for a member absent from the second set throws with the missing id in
            ' the message, so the batch load fails instead of dropping the row.
            If Not MIs.ContainsKey(WicId) Then
              Throw New Exception("Missing Key MI: " & WicId)
            End If

            MIs(WicId).OriginaltempFiSetListItems.Add(fisli)
          End While

          'PostPartumInfants
          drData.NextResult() 'To get PostPartumInfants

          While drData.Read()
            Dim PostPartumInfant As New WIC.FoodInstruments.PostPartumInfant
            DBHelper.Load(drData, PostPartumInfant)
            ' Infants attach to the mother's member issuance through MomsStateWicId, not through
            ' their own id.
            Dim WicId As String = drData("MomsStateWicId")
            If Not MIs.ContainsKey(WicId) Then
              Throw New Exception("Missing Key MI: " & WicId)
            End If
            MIs(WicId).PostPartumInfants.Add(PostPartumInfant)
          End While

          drData.NextResult() ' To get FoodPRescriptions

          While drData.Read()
            Dim fpoli As New FoodPrescription
            DBHelper.Load(drData, fpoli)

            If Not MIs.ContainsKey(fpoli.StateWicId) Then
              Throw New Exception("Missing Key MI: " & fpoli.StateWicId)
            End If

            MIs(fpoli.StateWicId).FoodPrescriptions.Add(fpoli)

            ' Registering the prescription lets items find it. Two prescriptions for the same
            ' member with the same short date would collide here and throw.
            DicPrescriptions.Add(fpoli.StateWicId + fpoli.PrescriptionDate.ToShortDateString, fpoli)
          End While


          drData.NextResult() ' To get FoodPrescriptionItems

          While drData.Read()
            Dim fpo As New FoodPrescriptionItem
            DBHelper.Load(drData, fpo)
            ' Every item starts with an empty reason collection, so items with no reason rows
            ' still have one. As a result, the null check in the reason loop is normally false.
            fpo.ReasonCodes = New FoodPrescriptionItemReasons

            Dim strKey As String = fpo.StateWicId + fpo.PrescriptionDate.ToShortDateString
            ' Indexing throws KeyNotFoundException if an item has no prescription with the same
            ' member and date in the previous set. The items collection is created on first use.
            If DicPrescriptions(strKey).FoodPrescriptionItems Is Nothing Then
              DicPrescriptions(strKey).FoodPrescriptionItems = New FoodPrescriptionItems
            End If

            DicPrescriptions(strKey).FoodPrescriptionItems.Add(fpo)
            ' Example key: member "A1", a short date shown as "d" and food item "F9" give "A1dF9".
            ' The reason loop must build exactly the same string.
            DicItems.Add(strKey & fpo.FoodItemId, fpo)

          End While

          drData.NextResult() ' To get FoodPrescriptionItemRescodes

          While drData.Read()
            Dim fpori As New FoodPrescriptionItemReason
            DBHelper.Load(drData, fpori)

            ' Built in the same order as the DicItems key so the lookup lines up. A reason with no
            ' matching item throws KeyNotFoundException.
            Dim strkey As String = fpori.StateWicId + fpori.PrescriptionDate.ToShortDateString & fpori.FoodItemId
            If DicItems(strkey).ReasonCodes Is Nothing Then
              DicItems(strkey).ReasonCodes = New FoodPrescriptionItemReasons
            End If

            DicItems(strkey).ReasonCodes.Add(fpori)

          End While

          drData.NextResult() ' To get EducationContacts
          While drData.Read()
            ' Load the education contacts in the member issuance entitys
            Dim ec As New WIC.FoodInstruments.EducationContact
            DBHelper.Load(drData, ec)
            ' Education contacts and certifications index MIs directly, so an unknown StateWicId
            ' throws KeyNotFoundException instead of the "Missing Key MI" message.
            MIs(ec.StateWicId).EducationContacts.Add(ec)
          End While

          drData.NextResult() ' To get Certifications

          While drData.Read()
            ' Load the certifications in the member issuance entity
            Dim cert As New WIC.FoodInstruments.Certification
            DBHelper.Load(drData, cert)
            MIs(cert.StateWicId).Certifications.Add(cert)
          End While

        End Using  ' drData SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
      End Using  'sqlcmd SqlClient.SqlCommand("dbo.uspGetParticipantsForBatchPreprocess")

      Return ParticipantsForBatch

    Finally
      ' The connection is closed only outside a transaction, so callers running inside DBHelper's
      ' transaction keep the connection open across calls.
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try
  End Function

  Public Function GetParticipantsForBatchPreprocessCount(ByVal AgencyId As String, _
                                                         ByVal ClinicId As String, _
                                                         ByVal EndDate As String, _
                                                         ByVal TermIDs As String, _
                                                         ByVal UserID As String, _
                                                         ByVal IssuanceType As Integer, _
                                                         ByVal HouseHoldId As String, _
                                                         ByVal TodayDate As Date, _
                                                         ByVal City As String) As Integer

    Try


      Dim MemberIssuanceCount As Integer
      Using sqlCmd As New SqlClient.SqlCommand("dbo.uspGetParticipantsForBatchPreprocess")
        ' A shorter 90-second timeout than the full preprocess load.
        sqlCmd.CommandTimeout = 90
        sqlCmd.CommandType = CommandType.StoredProcedure

        Common.modSqlCommand.AddParameter(sqlCmd, "@pUserId", UserID)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pCertTermReason", TermIDs)
        If AgencyId <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pAgencyID", AgencyId)
        End If
        Common.modSqlCommand.AddParameter(sqlCmd, "@pServiceSiteID", ClinicId)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pIssuanceType", IssuanceType)

        ' A fixed window of rows 1 to 100000, so the count is not limited by a caller's page
        ' range.
        Common.modSqlCommand.AddParameter(sqlCmd, "@pStartRow", 1)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pEndRow", 100000)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pLastLdtu", EndDate)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pToday", TodayDate)

        If HouseHoldId <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pHouseHoldId", HouseHoldId)
        End If

        If City <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pCity", City)
        End If
        'this is used to get just the count of the number of members that meet the criteria to be loaded for batch processing.
        'this is to give the user a warning to determine if the number is large enough to potentially cause time issues by trying to process so many mambers at once
        Common.modSqlCommand.AddParameter(sqlCmd, "@pCountFlag ", 1)

        sqlCmd.Connection = SQLConnection

        Using drData As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
          While drData.Read
            ' Each row overwrites the value, so the first column of the last row is returned. With
            ' no rows, the Integer default of 0 is returned.
            MemberIssuanceCount = drData(0)
          End While

        End Using  ' drData SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
      End Using  'sqlcmd SqlClient.SqlCommand("dbo.uspGetParticipantsForBatchPreprocess")

      Return MemberIssuanceCount

    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try
  End Function
  'Changes helping performance
  Public Function GetParticipantsForBatch(ByVal AgencyId As String, _
                                          ByVal ClinicId As String, _
                                          ByVal EndDate As String, _
                                          ByVal RowStart As Integer, _
                                          ByVal RowEnd As Integer, _
                                          ByVal TermIDs As String, _
                                          ByVal UserID As String, _
                                          ByVal IssuanceType As Integer, _
                                          ByVal HouseHoldId As String, _
                                          ByVal TodayDate As Date, _
                                          ByVal City As String, _
                                          ByVal ReadyStatus As String) As ParticipantsForBatch
    Try


      Dim ParticipantsForBatch As New ParticipantsForBatch

      Dim MIs As New Dictionary(Of String, MemberIssuance)
      Dim DicPrescriptions As New Dictionary(Of String, FoodPrescription)
      Dim DicItems As New Dictionary(Of String, FoodPrescriptionItem)

      Using sqlCmd As New SqlClient.SqlCommand("dbo.uspGetParticipantsForBatch")
        ' No CommandTimeout is set, so the SqlCommand default of 30 seconds applies.
        sqlCmd.CommandType = CommandType.StoredProcedure

        Common.modSqlCommand.AddParameter(sqlCmd, "@pUserId", UserID)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pCertTermReason", TermIDs)
        If AgencyId <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pAgencyID", AgencyId)
        End If
        Common.modSqlCommand.AddParameter(sqlCmd, "@pServiceSiteID", ClinicId)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pIssuanceType", IssuanceType)

        Common.modSqlCommand.AddParameter(sqlCmd, "@pStartRow", RowStart)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pEndRow", RowEnd)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pLastLdtu", EndDate)
        Common.modSqlCommand.AddParameter(sqlCmd, "@pToday", TodayDate)

        If HouseHoldId <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pHouseHoldId", HouseHoldId)
        End If

        If City <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pCity", City)
        End If
        ' @pReady is always sent, as DBNull when ReadyStatus is empty. This differs from the other
        ' optional filters, which are left out when empty.
        If ReadyStatus <> "" Then
          Common.modSqlCommand.AddParameter(sqlCmd, "@pReady", ReadyStatus)
        Else
          Common.modSqlCommand.AddParameter(sqlCmd, "@pReady", System.DBNull.Value)
        End If

        ParticipantsForBatch.SQLDebug = "Exec "
        ParticipantsForBatch.SQLDebug += sqlCmd.CommandText + " " & vbCrLf

        For Each p As SqlClient.SqlParameter In sqlCmd.Parameters
          ParticipantsForBatch.SQLDebug &= p.ParameterName + " = '" & p.Value & "',"
        Next
        ParticipantsForBatch.SQLDebug = ParticipantsForBatch.SQLDebug.Substring(0, ParticipantsForBatch.SQLDebug.Length - 1)

        sqlCmd.Connection = SQLConnection

        Using drData As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()

          Dim dsGetParticipantsForBatch As New ds_uspGetParticipantsForBatch
          While drData.Read()
            ' Rows are added with False as AddRow's second argument, where the preprocess load
            ' passes True.
            dsGetParticipantsForBatch.dtGetParticipantsForBatch.AddRow(drData, False)
          End While

          ' The dataset is assigned to the result only after all rows are read.
          ParticipantsForBatch.MainDataSet = dsGetParticipantsForBatch

        End Using  ' drData SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
      End Using  'sqlcmd SqlClient.SqlCommand("dbo.uspGetParticipantsForBatch")

      Return ParticipantsForBatch

    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try
  End Function


  ''' <summary>
  ''' Returns distinct agency, clinic and mail city triples for members whose household has a mail
  ''' city, ordered by agency, then clinic, then city. The SQL is fixed text with no parameters.
  ''' </summary>
  Public Function GetMailCitiesByLocation() As DataSet
    Try


      Dim strSQL As String = ("select distinct m.agencyid as AgencyID ,m.servicesiteid as ClinicID,  hh.mailcity as City " & vbCrLf & "from  member m  " & vbCrLf & "inner join household hh on hh.householdid=m.householdid" & vbCrLf & "Where Not hh.mailcity  is NULL " & vbCrLf & "order by AgencyID, ClinicID,City" & vbCrLf)

      Dim ds As DataSet = DBHelper.ExecuteDataSet(strSQL)
      Return ds

    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try
  End Function

  ''' <summary>
  ''' Sends a single string of StateWicIds to dbo.uspSetParticipantsIssuanceType in one procedure
  ''' call.
  ''' </summary>
  Public Sub SetParticipantsToBatch(ByVal Statewicids As String)
    Try
      ' Blank or whitespace-only input throws before any database work. Passing Nothing fails on
      ' Trim with a NullReferenceException.
      If Statewicids.Trim.Length = 0 Then
        Throw New Exception("StateWicId is required. Operation cancelled.")
      End If


      Using sqlCmd As New SqlClient.SqlCommand("dbo.uspSetParticipantsIssuanceType ")
        sqlCmd.CommandType = CommandType.StoredProcedure

        Common.modSqlCommand.AddParameter(sqlCmd, "@pStateWicIds", Statewicids)

        ' The call runs through the shared modSqlCommand helper with DBHelper, so it takes part in
        ' any open transaction.
        modSqlCommand.ExecuteNonQueryUpdate(sqlCmd, DBHelper)
      End Using

    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try
  End Sub


  ''' <summary>
  ''' Marks every HouseholdLock row of the batch as unlocked and benefits issued, using the database
  ''' server's current time for both. There is no Finally block, so the connection is left as it is.
  ''' </summary>
  Public Sub UnlockBatch(ByVal BatchIssueID As Integer)

    Dim SQL As String = "Update HouseholdLock set UnlockedDttm=Getdate(),BenefitsIssuedDttm=Getdate() where BatchIssueID=@BatchIssueID"

    Using SqlCmd As New SqlClient.SqlCommand(SQL, SQLConnection)
      Common.modSqlCommand.AddParameter(SqlCmd, "@BatchIssueID", BatchIssueID)

      SqlCmd.ExecuteNonQuery()
    End Using


  End Sub


  ''' <summary>
  ''' Returns the requested household IDs that already had an open lock (UnlockedDttm is NULL), then
  ''' creates one lock per StateWicId for this batch. Example: households H1, H1, H2 with an open
  ''' lock on H2 return [H2] and create three locks.
  ''' </summary>
  Public Function LockHouseholdsForBatch(ByVal lstHouseholdIDs As List(Of String), ByVal lstStateWicIDs As List(Of String), ByVal BatchIssueID As Integer, ByVal userid As String, ByVal machineid As String) As List(Of String)
    Try

      Dim lstHistoryHouseholdIDs As New List(Of String)
      Dim strHouseHoldIDList As New System.Text.StringBuilder

      ' Duplicates are removed so each household is tested once. lstHouseholdIDs itself stays
      ' unchanged because the lock loop needs it by position.
      Dim lstHistoryHouseholdIDStr As List(Of String) = lstHouseholdIDs.Distinct.ToList
      For Each str As String In lstHistoryHouseholdIDStr
        If strHouseHoldIDList.Length > 0 Then
          strHouseHoldIDList.Append(",")
        End If
        strHouseHoldIDList.Append("'")
        strHouseHoldIDList.Append(str)
        strHouseHoldIDList.Append("'")
      Next

      ' Reads every open lock and filters in memory against the requested households.
      Dim historySQL As String = "select distinct householdid from HouseholdLock where unlockeddttm is NULL"

      Using SqlCmd As New SqlClient.SqlCommand(historySQL, SQLConnection)
        ' This query runs before any CreateHouseholdLock call, so the locks this batch creates are
        ' not reported back as pre-existing.
        Using dataReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
          While dataReader.Read()
            Dim stri As String = CType(dataReader(0), String)
            If lstHistoryHouseholdIDStr.Contains(stri) Then
              lstHistoryHouseholdIDs.Add(CType(dataReader(0), String))
            End If

          End While
        End Using  'dataReader 
      End Using  'SqlCmd

      ' lstHouseholdIDs and lstStateWicIDs are paired by index. The household list must be at
      ' least as long, or indexing throws ArgumentOutOfRangeException.
      For i As Integer = 0 To lstStateWicIDs.Count - 1
        CreateHouseholdLock(lstHouseholdIDs(i), lstStateWicIDs(i), userid, machineid, BatchIssueID)
      Next

      Return lstHistoryHouseholdIDs
    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try

  End Function

  ''' <summary>
  ''' Deletes the image through DBHelper. Any exception is rethrown unchanged with its stack, and
  ''' the connection is still closed by Finally outside a transaction.
  ''' </summary>
  Public Sub DeleteBatchMemberImage(ByVal memberImage As MemberImage)
    Try
      DBHelper.Delete(memberImage)

    Catch ex As Exception
      Throw
    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Signature for handlers that receive a single message string.
  ''' </summary>
  Public Delegate Sub LogMessageEventHandler(ByVal Msg As String)

End Class
