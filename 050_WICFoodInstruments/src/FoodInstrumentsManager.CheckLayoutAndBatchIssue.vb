' Runs SQL Server stored procedures and inline SQL through the shared DBHelper connection for four
' kinds of work: fiscal redemption reports, check print layouts, batch issue history and details,
' and member last-use dates. Reads load results into DataSets, typed datasets or mapped
' collections. Writes go through modSqlCommand or DBUtil helpers that roll back on failure, except
' SaveCheckLayout, which manages its own SqlTransaction. Many methods close the shared connection
' in Finally when DBHelper has no active transaction, so the connection stays open between those
' calls only while such a transaction is in progress.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Exception
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments.Mapping
Imports WIC.Common
Imports WIC.LocalCache

Partial Public Class FoodInstrumentsManager
  Inherits WIC.Common.BusinessManagerBase

  ''' <summary>
  ''' Runs the fiscal redemptions report procedure and renames the result for callers that look
  ''' tables up by type name. The DataSet is named after FoodInstrumentFiscalRedemptions and its
  ''' first table after FoodInstrumentFiscalRedemption.
  ''' </summary>
  Public Function GetFoodInstrumentFiscalRedemptionsReportData(
   Optional ByVal pStartDate As Date = #12:00:00 AM#,
   Optional ByVal pEndDate As Date = #12:00:00 AM#) As DataSet

    Dim resultSet As DataSet = Nothing

    Try
      Using command As New SqlCommand("dbo.uspReportGetFoodInstrumentFiscalRedemptions")
        command.CommandType = CommandType.StoredProcedure
        ' Report queries get 300 seconds instead of the SqlCommand default of 30.
        command.CommandTimeout = 300

        ' The default #12:00:00 AM# is midnight of 1/1/0001, the minimum Date, so it means "not
        ' supplied" and the parameter is left off. Any later date adds it.
        If pStartDate > #12:00:00 AM# Then
          command.Parameters.Add("@pStartDate", SqlDbType.Date).Value = pStartDate
        End If
        If pEndDate > #12:00:00 AM# Then
          command.Parameters.Add("@pEndDate", SqlDbType.Date).Value = pEndDate
        End If

        ' The select-column list is derived from the FoodInstrumentFiscalRedemption type rather
        ' than written here.
        command.Parameters.Add("@pSelectColumns", SqlDbType.VarChar).Value = WIC.Common.DBUtil.GetXmlSelectColumns( _
          GetType(FoodInstrumentFiscalRedemption), Nothing, "", "")

        ' Both branches execute the same way; the only difference is that the command is enlisted
        ' in the DBHelper transaction when one is active.
        If DBHelper.inTransaction Then
          command.Transaction = DBHelper.Transaction
          resultSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
        Else
          resultSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)
        End If

        If resultSet IsNot Nothing Then
          resultSet.DataSetName = GetType(FoodInstrumentFiscalRedemptions).Name
          If resultSet.Tables.Count > 0 Then
            resultSet.Tables(0).TableName = GetType(FoodInstrumentFiscalRedemption).Name
            For Each row As DataRow In resultSet.Tables(0).Rows
              ' A six-character text value is reordered from its first four plus last two
              ' characters into "last two/first four". For example, "123456" becomes "56/1234",
              ' because Mid(…,5,2) gives "56" and Mid(…,1,4) gives "1234". DBNull, non-string
              ' values and other lengths are left as they are.
              If TypeOf row("ParticipationDate") Is String AndAlso Len(row("ParticipationDate")) = 6 Then
                row("ParticipationDate") = Mid(row("ParticipationDate"), 5, 2) & "/" & Mid(row("ParticipationDate"), 1, 4)
              End If
            Next
          End If
        End If
      End Using
    Catch ex As Exception
      ' Rolls back through DBUtil, then uses a bare Throw, which keeps the original stack trace.
      ' The Close in Finally runs on both the success and failure paths.
      DBUtil.Rollback(DBHelper)
      Throw
    Finally
      DBUtil.Close(DBHelper)
    End Try

    Return resultSet

  End Function
  ''' <summary>
  ''' Summary counterpart of the report above. Both dates are always passed, including the 1/1/0001
  ''' default, instead of being left off. The DataSet is returned without renaming.
  ''' </summary>
  Public Function GetFoodInstrumentFiscalRedemptionsReportDataSummary(
Optional ByVal pStartDate As Date = #12:00:00 AM#,
Optional ByVal pEndDate As Date = #12:00:00 AM#) As DataSet

    Dim resultSet As DataSet

    Try
      Using command As New SqlCommand("dbo.uspReportGetFoodInstrumentFiscalRedemptionsSummary")
        command.CommandType = CommandType.StoredProcedure
        command.CommandTimeout = 300

        modSqlCommand.AddParameter(command, "@pStartDate", pStartDate)
        modSqlCommand.AddParameter(command, "@pEndDate", pEndDate)

        resultSet = modSqlCommand.ExecuteDataSet(command, DBHelper)
      End Using
    Catch ex As Exception
      modSqlCommand.Rollback(DBHelper)
      Throw
    Finally
      modSqlCommand.Close(DBHelper)
    End Try

    Return resultSet

  End Function

  ''' <summary>
  ''' Writes the layout header and then every detail row inside one SqlTransaction, committing only
  ''' after all of them succeed. A failure at any point rolls back the whole layout.
  ''' </summary>
  Public Sub SaveCheckLayout(ByVal checkLayout As CheckLayout)
    Dim connection As SqlConnection
    Dim trans As SqlClient.SqlTransaction = Nothing

    Try
      connection = DirectCast(DBHelper.DatabaseConnection, SqlConnection)
      ' BeginTransaction needs an open connection, so DBHelper's connection must already be open
      ' when this is called. This method does not open it.
      trans = connection.BeginTransaction()

      '-------------
      ' Check Layout
      '-------------
      Using checkCommand As SqlCommand = New SqlClient.SqlCommand("dbo.uspSaveCheckLayout")
        ' SqlClient rejects a command on a connection with a pending local transaction unless the
        ' command's Transaction is set, so each command here is given trans.
        checkCommand.Transaction = trans
        checkCommand.CommandType = CommandType.StoredProcedure
        checkCommand.Parameters.Add(New SqlParameter("@LayoutID", checkLayout.LayoutID))
        checkCommand.Parameters.Add(New SqlParameter("@ChecksPerPage", checkLayout.ChecksPerPage))
        checkCommand.Parameters.Add(New SqlParameter("@CheckHeight", checkLayout.CheckHeight))
        checkCommand.Parameters.Add(New SqlParameter("@CheckItemOffset", checkLayout.CheckItemOffset))
        checkCommand.Parameters.Add(New SqlParameter("@ModifyUserId", checkLayout.ModifyUserId))
        checkCommand.Parameters.Add(New SqlParameter("@ModifyDttm", checkLayout.ModifyDttm))
        ' The Boolean is stored as a "Y"/"N" flag, which is the same 'Y' that
        ' DoesStateUseCustomLayout counts.
        If checkLayout.UseThisLayout Then
          checkCommand.Parameters.Add(New SqlParameter("@UseCheckLayout", "Y"))
        Else
          checkCommand.Parameters.Add(New SqlParameter("@UseCheckLayout", "N"))
        End If
        checkCommand.Connection = connection
        checkCommand.ExecuteNonQuery()
      End Using
      '-------------
      ' Check Layout Details
      '-------------
      For Each layoutDetail As CheckLayoutDetail In checkLayout.CheckLayoutDetails
        Using checkLayoutDetailCommand As SqlCommand = New SqlCommand("dbo.uspSaveCheckLayoutDetail")
          With checkLayoutDetailCommand
            .Transaction = trans
            .CommandType = CommandType.StoredProcedure
            .Parameters.Clear()
            .Parameters.Add(New SqlParameter("@LayoutID", layoutDetail.LayoutID))
            .Parameters.Add(New SqlParameter("@FieldId", layoutDetail.FieldID))
            .Parameters.Add(New SqlParameter("@XPosition", layoutDetail.XPosition))
            .Parameters.Add(New SqlParameter("@YPosition", layoutDetail.YPosition))
            ' A FontID of 0 is treated as unset and is stored as font 1.
            If layoutDetail.FontID = 0 Then
              .Parameters.Add(New SqlParameter("@FontID", 1))
            Else
              .Parameters.Add(New SqlParameter("@FontID", layoutDetail.FontID))
            End If
            If layoutDetail.RightJustified = True Then
              .Parameters.Add(New SqlParameter("@RightJustified", "Y"))
            Else
              .Parameters.Add(New SqlParameter("@RightJustified", "N"))
            End If
            .Parameters.Add(New SqlParameter("@TestCharacters", layoutDetail.TestCharactersBlankIfNull))
            ' Detail rows take the header's ModifyUserId and ModifyDttm, so every row written by
            ' one save carries the same audit values.
            .Parameters.Add(New SqlParameter("@ModifyUserId", checkLayout.ModifyUserId))
            .Parameters.Add(New SqlParameter("@ModifyDttm", checkLayout.ModifyDttm))
            .Connection = connection
            .ExecuteNonQuery()
          End With
        End Using
      Next
      trans.Commit()
    Catch ex As Exception
      ' trans is still Nothing if the cast or BeginTransaction failed, and then there is nothing
      ' to roll back.
      If trans IsNot Nothing Then
        trans.Rollback()
      End If
      Throw ex
    Finally

    End Try

  End Sub

  ''' <summary>
  ''' Returns True when at least one CheckLayout row has UseCheckLayout = 'Y'. For example, a count
  ''' of 2 gives True and a count of 0 gives False. The connection is closed afterwards unless a
  ''' transaction is active.
  ''' </summary>
  Public Function DoesStateUseCustomLayout() As Boolean
    Dim layoutCount As Integer = 0
    Try
      layoutCount = CType(DBHelper.ExecuteScalar("select count(*) from CheckLayout where UseCheckLayout='Y'"), Integer)
      If layoutCount > 0 Then
        Return True
      Else
        Return False
      End If
    Catch ex As Exception
      Throw ex
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function
  ''' <summary>
  ''' This report takes a collection of criteria text values. Since they at any time can be partial or empty values, it wouldn't be
  ''' wise to pass them all into this routine unqualified.
  ''' </summary>
  ''' <param name="StateWicID"></param>
  ''' <param name="HouseHoldID"></param>
  ''' <param name="AgencyID"></param>
  ''' <param name="ClinicID"></param>
  ''' <param name="IssuedDateBeg"></param>
  ''' <param name="IssuedDateEnd"></param>
  ''' <param name="batchID"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function GetBatchIssueHistory(Optional StateWicID As String = "", Optional HouseHoldID As String = "", Optional AgencyID As String = "", Optional ClinicID As String = "", Optional IssuedDateBeg As String = "", Optional IssuedDateEnd As String = "", Optional batchID As Integer = 0, Optional voidStatus As Integer = 1) As dsBatchIssueHistory

    ' Builds the history procedure call from only the criteria that were actually supplied, reads
    ' the rows, and merges them into the typed dsBatchIssueHistory.
    Dim BIHistCommand As SqlCommand = Nothing
    Dim dsBatchIssueHist As New dsBatchIssueHistory
    Try
      'create and assign sqlcommand
      BIHistCommand = New SqlClient.SqlCommand("dbo.uspGetBatchIssueHistory")
      BIHistCommand.CommandType = CommandType.StoredProcedure

      ' A batchID of 0 means no batch filter. Likewise, an empty string for any of the text
      ' criteria below leaves that parameter off.
      If batchID <> 0 Then
        modSqlCommand.AddParameter(BIHistCommand, "@BatchID", batchID)
      End If

      'optional addparameter(s)
      If StateWicID <> "" Then
        modSqlCommand.AddParameter(BIHistCommand, "@StateWicId", StateWicID)
      End If

      If HouseHoldID <> "" Then
        modSqlCommand.AddParameter(BIHistCommand, "@HouseholdId", HouseHoldID)
      End If

      If AgencyID <> "" Then
        modSqlCommand.AddParameter(BIHistCommand, "@AgencyID", AgencyID)
      End If
      If ClinicID <> "" Then
        modSqlCommand.AddParameter(BIHistCommand, "@ClinicID", ClinicID)
      End If

      Dim dBegS As DateTime
      ' Dates are parsed with TryParse under the current culture. Text that does not parse is
      ' dropped, which widens the search instead of raising an error.
      If IssuedDateBeg <> "" AndAlso DateTime.TryParse(IssuedDateBeg, dBegS) Then
        modSqlCommand.AddParameter(BIHistCommand, "@IssuedDateBeg", dBegS)
      End If
      Dim dEndS As DateTime
      If IssuedDateEnd <> "" AndAlso DateTime.TryParse(IssuedDateEnd, dEndS) Then
        modSqlCommand.AddParameter(BIHistCommand, "@IssuedDateEnd", dEndS)
      End If

      ' VoidStatus is always sent, defaulting to 1. How the value is applied is up to the
      ' procedure.
      modSqlCommand.AddParameter(BIHistCommand, "@VoidStatus", voidStatus)

      BIHistCommand.Connection = SQLConnection

      Using reader As SqlDataReader = BIHistCommand.ExecuteReader()

        Dim ds As DataSet
        Dim t As DataTable = New DataTable()
        ' load SqlDataReader into DataTable
        t.Load(reader)

        ' DataSet.Merge matches tables by name. The table must therefore be named
        ' BatchIssueHistory so its rows land in the typed dataset's table; under any other name
        ' Merge would add a separate table.
        t.TableName = "BatchIssueHistory"

        ds = New DataSet()
        ds.DataSetName = GetType(dsBatchIssueHistory).Name
        ds.Tables.Add(t)
        dsBatchIssueHist.Merge(ds)

      End Using

      Return dsBatchIssueHist

    Catch ex As System.Exception
      ' things did not work out so rollback an report
      DBUtil.Rollback(DBHelper)
      Throw

    Finally
      DBUtil.Close(DBHelper)

      ' The command is not in a Using block, so it is disposed here on both the success and
      ' failure paths.
      If BIHistCommand IsNot Nothing Then
        BIHistCommand.Dispose()
      End If
    End Try

  End Function
  ''' <summary>
  ''' Moved into database
  ''' </summary>
  ''' <param name="BatchIssueID"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function GetBatchIssueHistoryDetail(BatchIssueID As Integer) As dsBatchIssueHistoryDetails
    ' Reads every column of v_BatchIssueDetails for one batch issue into the typed
    ' BatchIssueDetails table. The ID is passed as a parameter rather than concatenated into the
    ' text.
    Try
      Using cmd As New SqlCommand()

        Dim cmdText As String = ""
        cmdText &= " SELECT * from v_BatchIssueDetails " &
        "where  BatchIssueID=@BatchIssueID  " & vbCrLf
        cmd.Parameters.Add("@BatchIssueID", SqlDbType.Int).Value = BatchIssueID
        cmd.CommandText = cmdText

        Dim connection = DirectCast(DBHelper.DatabaseConnection, SqlConnection)

        cmd.Connection = connection
        ' Enlisting in an active DBHelper transaction lets this read run on the same connection as
        ' the pending writes.
        If DBHelper.inTransaction Then
          cmd.Transaction = DBHelper.Transaction
        End If
        Dim ds As New dsBatchIssueHistoryDetails
        ' SqlDataAdapter.Fill opens a closed connection and closes it again afterwards; an already
        ' open connection is left open.
        Using da As New SqlDataAdapter(cmd)
          da.Fill(ds.BatchIssueDetails)
        End Using

        Return ds
      End Using

    Catch ex As System.Exception
      Throw ex
    Finally
      ' This closes the shared connection when it is open and no transaction is active.
      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Function
  ''' <summary>
  ''' Adds each search filter only when its argument is meaningful. A BatchIssueId of 0 or less is
  ''' ignored, and an empty stateWicId is ignored. stateWicId must not be Nothing, because its
  ''' Length is read.
  ''' </summary>
  Public Function GetFoodInstrumentsInBatch(BatchIssueId As Integer, stateWicId As String, foodInstrumentIds() As Integer) As FoodInstrumentBatchListItems
    Try
      Dim searchFilters As Filters
      Dim listItems As New FoodInstrumentBatchListItems
      ' It is possible for the arrays to be empty or filled depending on the method parameters.
      searchFilters = New Filters

      If (BatchIssueId > 0) Then
        searchFilters.Add(New Filter("BatchIssueId", OperatorType.Equal, BatchIssueId))
      End If

      If (stateWicId.Length > 0) Then
        searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId))
      End If

      ' A Nothing array skips the FoodInstrumentId filter, but an empty array still adds an In
      ' filter.
      If (foodInstrumentIds IsNot Nothing) Then
        searchFilters.Add(New Filter("FoodInstrumentId", OperatorType.In, foodInstrumentIds))
      End If

      DBHelper.Search(FoodInstrumentBatchListItemMapping.GetMappings, listItems, searchFilters)

      Return listItems
    Catch ex As Exception
      Throw ex
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Records void details for one batch issue through the procedure. On failure it rolls back
  ''' through modSqlCommand and rethrows through WIC.Common.Utilities.Rethrow.
  ''' </summary>
  Public Sub UpdateBatchIssue(BatchIssueID As Integer, VoidedDate As Date, VoidedUser As String, VoidedReason As String, ModifyUserId As String, ModifyDttm As Date)

    Try
      Using cmd As New SqlCommand("dbo.uspUpdateBatchIssue")
        cmd.CommandType = CommandType.StoredProcedure
        modSqlCommand.AddParameter(cmd, "@BatchIssueID", BatchIssueID)
        modSqlCommand.AddParameter(cmd, "@VoidedDate", VoidedDate)
        modSqlCommand.AddParameter(cmd, "@VoidedUser", VoidedUser)
        modSqlCommand.AddParameter(cmd, "@VoidedReason", VoidedReason)
        modSqlCommand.AddParameter(cmd, "@ModifyUserId", ModifyUserId)
        modSqlCommand.AddParameter(cmd, "@ModifyDttm", ModifyDttm)
        modSqlCommand.ExecuteNonQueryUpdate(cmd, DBHelper)
      End Using
    Catch ex As System.Exception
      modSqlCommand.Rollback(DBHelper)
      WIC.Common.Utilities.Rethrow(ex)
    Finally
      modSqlCommand.Close(DBHelper)
    End Try
  End Sub

  ''' <summary>
  ''' Treats serialNumber as a comma-separated list and looks up each piece with GetFoodInstrument.
  ''' For example, "100,101" gives two lookups. Pieces are not trimmed, so "100, 101" looks up "
  ''' 101" with its leading space.
  ''' </summary>
  Public Function ReprintFoodInstrumentsInBatch(serialNumber As String, fisets As FoodInstrumentSets, benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum) As FoodInstrumentIssuanceList

    Dim i As Integer, instrument As FoodInstrument, serialNumbers() As String
    Dim instruments As New FoodInstruments
    Dim FoodInstrumentWagIssuanceList As FoodInstrumentIssuanceList
    'Parse FI enter and load list of Food Instruments requested to be reprinted
    Try
      Try
        serialNumbers = serialNumber.Split(","c)
        For i = 0 To serialNumbers.Length - 1
          instrument = GetFoodInstrument(serialNumbers(i))
          instruments.Add(instrument)
        Next

        ' reprint entire list and not just filtered because we already removed the items that cannot be reprinted (reprint is a pre-event that has data consumers)
        FoodInstrumentWagIssuanceList = SaveReprintData(fisets, instruments, benefitsRePrintReasonEnum, False, True)

        Return FoodInstrumentWagIssuanceList
      Catch ex As Exception
        Throw ex
      End Try
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function


  ''' <summary>
  ''' Persists the object through DBHelper.Save and returns the same instance. There is no Catch, so
  ''' errors propagate unchanged, while Finally still closes the connection outside a transaction.
  ''' </summary>
  Public Function SaveBatchIssue(BI As BatchIssue) As BatchIssue
    Try
      DBHelper.Save(BI)
      Return BI
    Finally
      If Not DBHelper.inTransaction AndAlso
        DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Same pattern as SaveBatchIssue, applied to one batch issue detail.
  ''' </summary>
  Public Function SaveBatchIssueDetail(BID As BatchIssueDetail) As BatchIssueDetail
    Try
      DBHelper.Save(BID)
      Return BID
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function
  ''' <summary>
  ''' Same pattern again, applied to a whole BatchIssueErrors collection in a single Save call.
  ''' </summary>
  Public Function SaveBatchIssueErrors(BIEs As BatchIssueErrors) As BatchIssueErrors
    Try
      DBHelper.Save(BIEs)
      Return BIEs
    Finally
      If Not DBHelper.inTransaction AndAlso
        DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Runs two updates on the DBHelper connection exactly as it is. The connection must already be
  ''' open, and this method neither opens nor closes it.
  ''' </summary>
  Public Sub SetBatchIssueNumberOfChecksMailAddress(BatchIssueID As Integer)

    Dim updateStatement As String

    ' Mark the batch record with the number of checks.
    updateStatement = ""
    ' numberofchecks counts FoodInstrument rows reached through each detail's food instrument set,
    ' not detail rows. For example, two sets with three instruments each give 6.
    updateStatement &= "update Batchissue set numberofchecks = (" & vbCrLf
    updateStatement &= vbTab & "select   count(*) from   BatchIssuedetail BHD   " & vbCrLf
    updateStatement &= vbTab & "inner join FoodInstrument FI on FI.foodinstrumentSetid = BHD.foodinstrumentSetid  " & vbCrLf
    updateStatement &= vbTab & "where BHD.BatchIssueID = @BatchIssueID" & vbCrLf
    updateStatement &= " )  " & vbCrLf
    updateStatement &= " where BatchIssueID = @BatchIssueID" & vbCrLf

    Using cmd As New SqlCommand()

      cmd.Parameters.Add("@BatchIssueID", SqlDbType.Int).Value = BatchIssueID

      cmd.CommandText = updateStatement
      cmd.Connection = DirectCast(DBHelper.DatabaseConnection, SqlConnection)

      cmd.ExecuteNonQuery()

    End Using

    updateStatement = "UPDATE  BID" & vbCrLf
    updateStatement &= "SET" & vbCrLf
    ' Builds a two-line address: the street, then CR LF, then "city, state zip". Under SQL
    ' Server's default CONCAT_NULL_YIELDS_NULL setting, a NULL in any part makes the whole address
    ' NULL.
    updateStatement &= "    BID.MailedAddress = H.MailAddress  + char(13)+char(10) + H.Mailcity + ', ' + H.MailState + ' ' + H.MailZip," & vbCrLf
    updateStatement &= "    BID.ModifyDttm = GetDate()" & vbCrLf
    updateStatement &= "FROM" & vbCrLf
    updateStatement &= "    batchissuedetail AS BID" & vbCrLf
    updateStatement &= "    INNER JOIN foodinstrumentset AS FIS     ON BID.foodinstrumentsetid = FIS.foodinstrumentsetID" & vbCrLf
    updateStatement &= "    Inner Join Member M on M.StateWicID = FIS.StateWicID" & vbCrLf
    updateStatement &= "    Inner Join Household H on H.HouseholdID= M.HouseholdID" & vbCrLf
    updateStatement &= "WHERE" & vbCrLf
    updateStatement &= "    BID.batchissueid = @BatchIssueID" & vbCrLf

    Using cmd As New SqlCommand()

      cmd.Parameters.Add("@BatchIssueID", SqlDbType.Int).Value = BatchIssueID

      cmd.CommandText = updateStatement
      cmd.Connection = DirectCast(DBHelper.DatabaseConnection, SqlConnection)

      cmd.ExecuteNonQuery()

    End Using

  End Sub
  ''' <summary>
  ''' Turns each row from the letter procedure into a BatchIssueLetter built directly from the
  ''' reader, keeping the procedure's row order. No rows gives an empty collection.
  ''' </summary>
  Public Function GetBatchIssueLetters(ByVal BatchIssueID As Integer) As BatchIssueLetters

    Try
      Dim letters As New BatchIssueLetters
      Using cmd As New SqlCommand("dbo.uspGetBatchIssueLetter")

        cmd.CommandType = CommandType.StoredProcedure
        modSqlCommand.AddParameter(cmd, "@BatchIssueId", BatchIssueID)
        cmd.Connection = SQLConnection

        Using reader As SqlDataReader = cmd.ExecuteReader()
          Do While reader.Read
            Dim letter = New BatchIssueLetter(reader)
            letters.Add(letter)
          Loop
        End Using
      End Using
      Return letters
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function
  ''' <summary>
  ''' The optional dates default to Nothing, which for Date is 1/1/0001 midnight, and are passed
  ''' through as they are. The meaning of UpdateMode is decided by the procedure.
  ''' </summary>
  Public Sub UpdateBatchIssueDetail(BatchIssueId As Integer, FoodInstrumentSetId As Integer, ModifyUserId As String, UpdateMode As String,
                                    Optional ReceivedDate As Date = Nothing, Optional AddedDttm As Date = Nothing)

    Try
      Using cmd As New SqlCommand("dbo.uspUpdateBatchIssueDetail")
        cmd.CommandType = CommandType.StoredProcedure
        modSqlCommand.AddParameter(cmd, "@BatchIssueId", BatchIssueId)
        modSqlCommand.AddParameter(cmd, "@FoodInstrumentSetId", FoodInstrumentSetId)
        modSqlCommand.AddParameter(cmd, "@ModifyUserId", ModifyUserId)
        modSqlCommand.AddParameter(cmd, "@UpdateMode", UpdateMode)
        modSqlCommand.AddParameter(cmd, "@ReceivedDate", ReceivedDate)
        modSqlCommand.AddParameter(cmd, "@AddedDttm", AddedDttm)
        modSqlCommand.ExecuteNonQueryUpdate(cmd, DBHelper)
      End Using
    Catch ex As System.Exception
      modSqlCommand.Rollback(DBHelper)
      WIC.Common.Utilities.Rethrow(ex)
    Finally
      modSqlCommand.Close(DBHelper)
    End Try
  End Sub

  ''' <summary>
  ''' Looks up the detail row for one batch and one food instrument set, and returns Nothing when
  ''' there is no match.
  ''' </summary>
  Public Function GetBatchIssueDetail(batchIssueId As Integer, foodInstrumentSetId As Integer) As BatchIssueDetail
    Dim bid As New BatchIssueDetail
    Try
      Dim bids As New BatchIssueDetails
      Dim searchFilters As Filters
      Dim mappings As FieldMappings = BatchIssueDetailMapping.GetMappings
      ' Overrides the mapping's table name so the search runs against BatchIssueDetail.
      mappings.TableName = "BatchIssueDetail"
      searchFilters = New Filters()

      searchFilters.Add(New Filter("BatchIssueID", OperatorType.Equal, batchIssueId))
      searchFilters.Add(New Filter("FoodInstrumentSetID", OperatorType.Equal, foodInstrumentSetId))

      DBHelper.Search(mappings, bids, searchFilters)
      If bids.Count > 0 Then
        bid = bids(0)
      End If

      ' When the search returns nothing, bid is still the instance created above. Returning
      ' Nothing in that case relies on its IsNew flag.
      If bid.IsNew = True Then
        Return Nothing
      Else
        Return bid
      End If
    Catch ex As System.Exception
      Throw
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Same lookup with only the set ID as a filter. If a set appears in several batches, only the
  ''' first returned row is used, and this method sets no ordering.
  ''' </summary>
  Public Function GetBatchIssueDetailByFISet(FoodInstrumentSetId As Integer) As BatchIssueDetail
    Dim bid As New BatchIssueDetail
    Try
      Dim bids As New BatchIssueDetails
      Dim searchFilters As Filters
      Dim mappings As FieldMappings = BatchIssueDetailMapping.GetMappings
      mappings.TableName = "BatchIssueDetail"
      searchFilters = New Filters()
      searchFilters.Add(New Filter("FoodInstrumentSetID", OperatorType.Equal, FoodInstrumentSetId))

      DBHelper.Search(mappings, bids, searchFilters)
      If bids.Count > 0 Then
        bid = bids(0)
      End If

      If bid.IsNew = True Then
        Return Nothing
      Else
        Return bid
      End If
    Catch ex As System.Exception
      Throw
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Calls UpdateLastCheckLDTU once per ID, in list order. An empty list does nothing, and outside
  ''' a transaction the connection may be closed and reopened between iterations.
  ''' </summary>
  Public Sub UpdateLastCheckLDTUForList(StateWicIDs As Generic.List(Of String), UserID As String)
    'work through list of StateWicIDs (probably just one though)
    For Each StateWicID As String In StateWicIDs

      UpdateLastCheckLDTU(StateWicID, UserID)
    Next
  End Sub
  ''' <summary>
  ''' Finds the last transaction ID for the member's food instrument sets and sets the last check LDTU to the last transaction's LDTU
  ''' </summary>
  ''' <param name="StateWicID"></param>
  ''' <param name="UserID"></param>
  ''' <remarks></remarks>
  Public Sub UpdateLastCheckLDTU(StateWicID As String, UserID As String)

    ' Sets LastCheckLDTU to the newest LastUseDate among the member's sets that have an unvoided
    ' instrument, or a voided but paid instrument of DeliverySystemType 'D'. The left join lets
    ' sets with no instruments qualify, because FI.VoidedDate is NULL for them. Derived table A
    ' always yields one row, so when no set qualifies, LastCheckLDTU becomes NULL.
    Try
      Dim sql As String
      sql = "UPDATE Member SET ModifyDttm= GetDate(), ModifyUserID=@UserID," & vbCrLf
      sql &= " LastCheckLDTU = A.LastUseDate " & vbCrLf
      sql &= "FROM (" & vbCrLf
      sql &= "    select  (select top (1)   FIS.LastUseDate from foodinstrumentset FIS" & vbCrLf
      sql &= vbTab & "left join FoodInstrument FI on FI.FoodInstrumentSetID=FIS.FoodInstrumentSetID" & vbCrLf
      sql &= vbTab & "where (FI.VoidedDate Is Null OR (FI.DeliverySystemType='D' AND not FI.VoidedDate Is Null AND NOT FI.PaidDate Is Null))" & vbCrLf
      sql &= vbTab & "AND  FIS.statewicid =@StateWicID" & vbCrLf
      sql &= vbTab & "order by FIS.LastUseDate Desc) as LastUseDate) A" & vbCrLf
      sql &= "WHERE      member.StateWicID = @StateWicID" & vbCrLf


      ' The connection is opened here if it is closed. It is closed in Finally only when no
      ' transaction is active.
      If DBHelper.DatabaseConnection.State = ConnectionState.Closed Then
        DBHelper.DatabaseConnection.Open()
      End If
      Using command As New SqlClient.SqlCommand(sql, DirectCast(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
        command.CommandType = CommandType.Text
        command.Parameters.Add(New SqlParameter("@StateWicID", StateWicID))
        command.Parameters.Add(New SqlParameter("@UserID", UserID))
        command.ExecuteNonQuery()
      End Using
    Finally
      If Not DBHelper.inTransaction AndAlso
          DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Sub


End Class
