' Supplies participant-related lookups and EBT gateway history requests that all run against one
' shared database helper, DBHelper, and join its open transaction where they bind commands
' themselves. Most lookups build their SQL with parameters and run it through DBUtil.ExecuteScalar
' or the private ExecuteParameterizedDataSet. In Finally they close the shared connection only
' when no transaction is open, so a caller's transaction keeps its connection. The Medicaid and
' postpartum lookups instead call DBUtil.Rollback on failure and DBUtil.Close afterwards. The EBT
' methods send 3300 or 3400 messages until the reply's continuation indicator is "0", merge every
' reply into one history dataset, and return either that dataset or the caught exception as XML.
' The rest read education topics, printer tray settings, certification history flags and household
' locks.
#Region " Imports "

Imports Wic.Common
Imports Ralrivel.PrineTix
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports System.Text

#End Region

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region " Constants "

#End Region

    ''' <summary>
    ''' This method checks whether the pregnant woman or infant in the household has Medicaid
    ''' </summary>
    Public Function DoesPregnantOrInfantHasMedicaid(householdid As String, screenDate As DateTime) As Boolean
        ' Holds the scalar returned by the stored procedure. Any value above zero counts as a yes:
        ' 1 or 3 gives True, and 0 gives False.
        Dim iMedicare As Integer
        ' The command joins DBHelper's transaction when one is open, so the lookup sees
        ' uncommitted work from the same caller.
        Try
            'Create command
            Using dbCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("dbo.uspDoesPregnantOrInfantHasMedicaid")
                'Set command type as stored prcedure
                dbCommand.CommandType = CommandType.StoredProcedure
                'Add parameter
                dbCommand.Parameters.Add("@pHouseholdId", SqlDbType.VarChar).Value = householdid
                dbCommand.Parameters.Add("@pScreenDate", SqlDbType.DateTime).Value = screenDate
                'Associate the transaction with command
                If DBHelper.inTransaction Then dbCommand.Transaction = DBHelper.Transaction
                'Execute the command
                iMedicare = DBUtil.ExecuteScalar(dbCommand, DBHelper.DatabaseConnection)
            End Using
            ' The result is assigned to the function name rather than returned. On an exception no
            ' value is set, because the Catch rethrows.
            If iMedicare > 0 Then
                DoesPregnantOrInfantHasMedicaid = True
            Else
                DoesPregnantOrInfantHasMedicaid = False
            End If
        Catch ex As Exception
            ' Any failure calls DBUtil.Rollback on the shared helper before Throw rethrows the
            ' original exception with its stack trace intact.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' DBUtil.Close runs on both the success path and the failure path, after the rollback.
            DBUtil.Close(DBHelper)
        End Try

    End Function

    ''' <summary>
    ''' This method returns the postpartum id
    ''' </summary>
    Public Function GetPostpartumId(statewicid As String) As String
        Dim postpartumId As String
        Try
            ' Starts empty. When statewicid is Nothing or empty, the @pStateWicId parameter is not
            ' added at all instead of being sent blank, so the stored procedure decides what a
            ' missing id means.
            postpartumId = String.Empty
            'Create command
            Using dbCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("dbo.uspGetPostpartumId")
                'Set command type as stored prcedure
                dbCommand.CommandType = CommandType.StoredProcedure
                'Add parameter
                If Not String.IsNullOrEmpty(statewicid) Then dbCommand.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = statewicid
                'Associate the transaction with command
                If DBHelper.inTransaction Then dbCommand.Transaction = DBHelper.Transaction
                'Execute the command
                postpartumId = DBUtil.ExecuteScalar(dbCommand, DBHelper.DatabaseConnection)
            End Using
            ' Returns whatever scalar the procedure produced, converted to String.
            Return postpartumId
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' This is to get work on site mdifacts education topic
    ''' </summary>
    Public Function GetWorkOnSiteEducationTopics() As EducationTopics
        ' Reads the work-on-site topics with fixed filters (contact method 2, contact type 2,
        ' active 'Y') and no caller input. Every row becomes an active EducationTopic.
        Try
            Dim ds As DataSet
            Dim dv As DataView
            Dim edutopics As New EducationTopics
            Dim strSql As New StringBuilder
            Dim result As String = String.Empty
            Dim edutopic As EducationTopic

            ' The GROUP BY over topiccd, contactmethod, contacttype and description, together with
            ' DISTINCT, leaves one row per topic code and description pair. Contact method and
            ' contact type are fixed by the WHERE clause.
            strSql.Append("select  distinct(contactmethod),description, topiccd from educationtopic " & vbCrLf)
            strSql.Append("where contactmethod = 2 and contacttype = 2 and active='Y'" & vbCrLf)
            strSql.Append("group by topiccd,contactmethod,contacttype,description" & vbCrLf)

            ' Runs the plain SQL text through DBHelper.ExecuteDataSet rather than
            ' ExecuteParameterizedDataSet, because this query carries no parameters.
            ds = DBHelper.ExecuteDataSet(strSql.ToString())
            dv = New DataView(ds.Tables(0))

            ' An empty result skips the loop and returns an empty EducationTopics collection, not
            ' Nothing.
            If dv.Count > 0 Then
                For i As Integer = 0 To dv.Count - 1
                    edutopic = New EducationTopic

                    ' description  into dropdownlist
                    If dv(i).Item("description") Is DBNull.Value Then
                        ' NULL columns become defaults: an empty string for the description and
                        ' method code, and 0 for the topic code.
                        edutopic.Description = ""
                    Else
                        edutopic.Description = CStr(dv(i).Item("description"))
                    End If

                    'get methodcode
                    If dv(i).Item("contactmethod") Is DBNull.Value Then
                        edutopic.MethodCode = ""
                    Else
                        edutopic.MethodCode = CStr(dv(i).Item("contactmethod"))
                    End If

                    'get topiccd
                    If dv(i).Item("topiccd") Is DBNull.Value Then
                        edutopic.TopicCode = 0
                    Else
                        edutopic.TopicCode = CInt(dv(i).Item("topiccd"))
                    End If

                    ' Set without reading the ACTIVE column, because the query only selects rows
                    ' with active = 'Y'.
                    edutopic.IsActive = True
                    edutopics.Add(edutopic)

                Next
            End If

            Return edutopics
        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only outside a transaction. Inside one, the caller's
            ' transaction still needs the open connection.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' This is to get the secondary education topics
    ''' </summary>
    Public Function GetSecondaryEducationTopics(contactMethod As String, contactType As String, wicStatus As String, active As Boolean) As EducationTopics
        ' Returns topics for one contact method and contact type. A topic matches the given WIC
        ' status or has no status, and its active flag must equal the active argument. Results are
        ' ordered by description.
        Try
            Dim ds As DataSet
            Dim dv As DataView
            Dim edutopics As New EducationTopics
            Dim strSql As New StringBuilder
            Dim edutopic As EducationTopic
            Dim activeString As String = String.Empty

            ' The only text spliced into the SQL is one of these two fixed letters. Everything
            ' else from the caller goes in as a parameter.
            If active = True Then
                activeString = "Y"
            Else
                activeString = "N"
            End If

            strSql.Append("select  * from educationtopic " & vbCrLf)
            ' A row with a NULL WICSTATUS matches any wicStatus. For example, with wicStatus "P",
            ' rows with WICSTATUS 'P' or NULL are returned.
            strSql.Append("where contactmethod = @ContactMethod and contacttype = @ContactType and (WICSTATUS = @WicStatus or wicstatus is null) and active = '" & activeString & "' order by description")
            Using dbCommand As New SqlCommand(strSql.ToString())
                ' Nothing arguments are sent as empty strings. A Nothing contactMethod therefore
                ' matches only rows whose contactmethod equals an empty string.
                dbCommand.Parameters.Add("@ContactMethod", SqlDbType.VarChar).Value = If(contactMethod, String.Empty)
                dbCommand.Parameters.Add("@ContactType", SqlDbType.VarChar).Value = If(contactType, String.Empty)
                dbCommand.Parameters.Add("@WicStatus", SqlDbType.VarChar).Value = If(wicStatus, String.Empty)
                ds = ExecuteParameterizedDataSet(dbCommand)
            End Using
            dv = New DataView(ds.Tables(0))

            If dv.Count > 0 Then
                For i As Integer = 0 To dv.Count - 1
                    edutopic = New EducationTopic

                    'get type code
                    If dv(i).Item("CONTACTTYPE") Is DBNull.Value Then
                        edutopic.TypeCode = ""
                    Else
                        edutopic.TypeCode = CStr(dv(i).Item("CONTACTTYPE"))
                    End If

                    'get topic code
                    If dv(i).Item("TOPICCD") Is DBNull.Value OrElse CInt(dv(i).Item("TOPICCD")) = 0 Then
                        edutopic.TopicCode = 0
                    Else
                        edutopic.TopicCode = CInt(dv(i).Item("TOPICCD"))
                    End If

                    ' description  into dropdownlist
                    If dv(i).Item("description") Is DBNull.Value Then
                        edutopic.Description = ""
                    Else
                        edutopic.Description = CStr(dv(i).Item("description"))
                    End If


                    'get methodcode
                    If dv(i).Item("contactmethod") Is DBNull.Value Then
                        edutopic.MethodCode = ""
                    Else
                        edutopic.MethodCode = CStr(dv(i).Item("contactmethod"))
                    End If

                    'get WicStatus
                    If dv(i).Item("WICSTATUS") Is DBNull.Value Then
                        edutopic.WicStatus = ""
                    Else
                        edutopic.WicStatus = CStr(dv(i).Item("WICSTATUS"))
                    End If

                    'get Active
                    If dv(i).Item("ACTIVE") = "Y" Then
                        edutopic.IsActive = True
                    Else
                        edutopic.IsActive = False
                    End If

                    'get Initially Selected
                    If dv(i).Item("INITIALLYSELECTED") = "Y" Then
                        edutopic.IsInitiallySelected = True
                    Else
                        edutopic.IsInitiallySelected = False
                    End If

                    ' Rows are added in the SQL ORDER BY description order, so the collection
                    ' comes back sorted by description.
                    edutopics.Add(edutopic)

                Next
            End If

            Return edutopics
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Sends and EBT Transaction History (3300) message to the EBT Gateway
    ''' </summary>
    ''' <param name="UserID">Application User ID</param>
    ''' <param name="ComputerName">Computer components</param>
    ''' <param name="HouseHoldID">Household Identifier</param>
    ''' <returns>The Electronic Transaction History XML Response</returns>
    Public Function GetEBTTransactionHistory(ByVal UserID As String, _
                                                ByVal ComputerName As String, _
                                                ByVal HouseHoldID As String, _
                                                ByVal BeginDate As Date, _
                                                ByVal EndDate As Date, _
                                                ByVal clinicId As String, _
                                                ByVal agencyId As String) As String
        ' ex holds either the finished dataset or the caught exception. Finally turns whichever
        ' one it holds into XML, so callers get an XML string instead of an exception from the
        ' gateway work.
        Dim ex As Object = Nothing
        Dim xmlResponse As String = String.Empty
        Dim dsTranslator As New DataSetTranslator
        Try
            ' One EBTTransactionHistory object, and the dataset inside it, collects the results of
            ' both the 3300 loop and the 3400 loop.
            Dim TransactionHistory As New EBTTransactionHistory(New dsEBTTransactionHistory, ComputerName)
            Dim ConnectionInformation As New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo)

            Dim Transaction As New QUALATIATransaction

            ' The caller's inputs are recorded as name/value rows in ParameterValues. They travel
            ' back inside the serialized dataset.
            TransactionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"UserID", UserID})
            TransactionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"ComputerName", ComputerName})
            TransactionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"HouseHoldID", HouseHoldID})
            TransactionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"BeginDate", BeginDate})
            TransactionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"EndDate", EndDate})
            ' Gateway connection settings and transaction types are loaded before any request is
            ' built. Each request and send below takes ConnectionInformation.
            ConnectionInformation.LoadConnectionInfo()
            TransactionHistory.TransactionTypes = New QUALATIATransactionType(New dsQUALATIATransactionType)
            TransactionHistory.TransactionTypes.LoadTransactionTypes()

            Dim request As String
            Dim response As String
            Dim Outcome As QUALATIATransactionOutcome
            ' Each pass builds a request, sends it as a 3300 message and deserializes the reply
            ' into the history object. The pass stops when RowInfo.CONTINUATION_IND is "0". There
            ' is no pass limit: any other indicator, such as "1", sends another request, and only
            ' "0" or an exception ends the loop.
            Do

                request = TransactionHistory.GetSerializedRequest(HouseHoldID, ConnectionInformation, BeginDate, EndDate, clinicId, agencyId)
                response = Transaction.SendOnlineTransaction(request, "3300", UserID, ComputerName, ConnectionInformation.BenefitHistorySOAPAction, ConnectionInformation, "")
                ' Extract and log any errors that occurred on the QUALATIA Server
                Outcome = TransactionHistory.DeserializeTransactionResponse(response)
                ' CheckForErrors runs before the continuation test. A server error thrown here
                ' ends the loop and becomes the XML response through the Catch.
                Outcome.CheckForErrors()
                '  Do until returned all the information
                If TransactionHistory.RowInfo.CONTINUATION_IND = "0" Then Exit Do

            Loop

            ' Clear the old row information from the previous transaction
            TransactionHistory.RowInfo = Nothing

            ' Redemption (3400) replies are merged into the same HistoryDataset with the same
            ' continuation rule. RowInfo is cleared once before this loop, not on every pass.
            Do
                request = TransactionHistory.GetSerializedRedemptionRequest(HouseHoldID, _
                                                                            BeginDate, _
                                                                            EndDate, _
                                                                            ConnectionInformation, _
                                                                            clinicId, _
                                                                            agencyId)
                response = Transaction.SendOnlineTransaction(request, "3400", _
                                                             UserID, ComputerName, _
                                                             ConnectionInformation.RedemptionHistorySOAPAction, _
                                                             ConnectionInformation, "")
                ' Extract and log any errors that occurred on the QUALATIA Server
                Outcome = TransactionHistory.DeserializeRedemptionResponse(response)
                Outcome.CheckForErrors()
                '  Do until returned all the information
                If TransactionHistory.RowInfo.CONTINUATION_IND = "0" Then Exit Do

            Loop

            ' After both loops, local food instrument details are added for the issuance numbers
            ' the gateway returned.
            GetEbtTransactionHistoryDetails(TransactionHistory.HistoryDataset)

            ' AcceptChanges marks all merged rows as unchanged before the dataset is serialized.
            TransactionHistory.HistoryDataset.AcceptChanges()
            ' Reached only when every gateway call succeeded. The dataset itself then becomes the
            ' object serialized to XML.
            ex = TransactionHistory.HistoryDataset
        Catch exc As Exception
            ex = exc
        Finally
            If ex IsNot Nothing Then
                ' WriteXMLResponse is given the dataset or the exception. The text it writes into
                ' xmlResponse is what the function returns.
                dsTranslator.WriteXMLResponse(ex, xmlResponse, "", "")
                dsTranslator = Nothing
            End If
        End Try
        Return xmlResponse
    End Function

    ''' <summary>
    ''' Adds rows to TransactionHistoryDetails for every distinct issuance number among the
    ''' TransactionHistory rows that CanGetDetails accepts. It uses the shared connection and, when
    ''' open, the shared transaction.
    ''' </summary>
    Public Sub GetEbtTransactionHistoryDetails(ByRef EBTTransactionHistory As dsEBTTransactionHistory)
        Using dbConnection As New System.Data.SqlClient.SqlConnection()

            Using command As New SqlClient.SqlCommand()
                command.Connection = DBHelper.DatabaseConnection
                If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction

                Using myDataAdapter As New System.Data.SqlClient.SqlDataAdapter(command)
                    ' Collects the accepted rows' issuance numbers, sorts them and removes
                    ' duplicates. For example, accepted rows with "B", "A", "B" give "A" and "B".
                    Dim EbtTransactionHistoryIDList = EBTTransactionHistory.TransactionHistory.Where(Function(row) CanGetDetails(row)) _
                                                    .OrderBy(Function(row) row.IssuanceNumber) _
                                                    .Select(Function(row) row.IssuanceNumber).Distinct().ToArray()

                    ' With no qualifying issuance numbers, no query runs and the details table is
                    ' left as it was.
                    If EbtTransactionHistoryIDList.Count <> 0 Then

                        ' Builds one parameter per issuance number. Two numbers give the list
                        ' "(@IssuanceNumber0,@IssuanceNumber1)", so the IN clause never contains
                        ' the raw values.
                        Dim issuanceParameterNames(EbtTransactionHistoryIDList.Length - 1) As String
                        For index As Integer = 0 To EbtTransactionHistoryIDList.Length - 1
                            issuanceParameterNames(index) = "@IssuanceNumber" & index
                            ' A Nothing issuance number is sent as an empty string.
                            command.Parameters.Add(issuanceParameterNames(index), SqlDbType.VarChar).Value = If(EbtTransactionHistoryIDList(index), String.Empty)
                        Next
                        Dim ebtIssuanceNumbers As String = "(" + [String].Join(",", issuanceParameterNames) + ")"

                        ' Joins each food instrument set to the user who created it, its EBT
                        ' cross-reference, each of its food instruments and the member. There is
                        ' one row per food instrument, so a set with several instruments yields
                        ' several detail rows.
                        command.CommandText = "SELECT UP.FIRSTNAME AS IssuerFirstName, UP.LASTNAME AS IssuerLastName, FIS.PRINTEDFDTU AS PFDTU, FIS.FIRSTUSEDATE AS FDTU, "
                        command.CommandText += "FIS.LASTUSEDATE AS LDTU, EIC.EBTISSUANCENBR AS IssuanceNumber, M.FIRSTNAME AS ParticipantFirstName, m.MIDDLEINITIAL AS ParticipantMiddleInitial, "
                        command.CommandText += "M.LASTNAME AS ParticipantLastName, M.STATEWICID AS ParticipantStateWicId, UP2.FIRSTNAME AS VoidUserFirstName, UP2.LASTNAME AS VoidUserLastName  FROM FOODINSTRUMENTSET AS FIS "
                        command.CommandText += "JOIN USERPROFILE AS UP ON FIS.CREATEUSERID = UP.USERID JOIN EBTISSUANCECROSSREF AS EIC ON FIS.FOODINSTRUMENTSETID = EIC.FOODINSTRUMENTSETID JOIN FOODINSTRUMENT AS FI ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID "
                        ' LEFT JOIN keeps rows without a matching void or stolen staff id.
                        ' VoidUserFirstName and VoidUserLastName are then NULL.
                        command.CommandText += "LEFT JOIN USERPROFILE UP2 ON UP2.USERID = FI.STAFFIDVOIDSTOLEN "
                        command.CommandText += "JOIN MEMBER M ON m.STATEWICID = FIS.STATEWICID WHERE FIS.FOODINSTRUMENTSETID IN "
                        command.CommandText += "(SELECT FOODINSTRUMENTSETID FROM EBTISSUANCECROSSREF WHERE EBTISSUANCENBR IN " + ebtIssuanceNumbers + ")"

                        ' SqlDataAdapter.Fill opens the shared connection if it is closed and
                        ' returns it to the state it was in. Rows are appended to the typed
                        ' details table.
                        myDataAdapter.Fill(EBTTransactionHistory.TransactionHistoryDetails)

                    End If

                    ' Returning inside the Using blocks still disposes the adapter, the command
                    ' and the unused local connection.
                    Return

                End Using
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Sends and EBT Redemption History (3400) message to the EBT Gateway
    ''' </summary>
    ''' <param name="UserID">Application User ID</param>
    ''' <param name="ComputerName">Computer components</param>
    ''' <param name="HouseHoldID">Household Identifier</param>
    ''' <returns>The Redemption History XML Response</returns>
    Public Function GetEBTRedemptioinHistory(ByVal UserID As String, _
                                                ByVal ComputerName As String, _
                                                ByVal HouseHoldID As String, _
                                                ByVal BeginDate As Date, _
                                                ByVal EndDate As Date, _
                                                ByVal clinicId As String, _
                                                ByVal agencyId As String) As String
        ' Follows the same pattern as GetEBTTransactionHistory, but sends only 3400 redemption
        ' messages and adds no local detail lookup. The result is again the dataset or the
        ' exception, serialized to XML.
        Dim ex As Object = Nothing
        Dim xmlResponse As String = String.Empty
        Dim dsTranslator As New DataSetTranslator
        Try
            ' Although named RedemptionHistory, this is the same EBTTransactionHistory type, with
            ' a fresh dataset.
            Dim RedemptionHistory As New EBTTransactionHistory(New dsEBTTransactionHistory, ComputerName)
            Dim ConnectionInformation As New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo)

            Dim Transaction As New QUALATIATransaction

            RedemptionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"UserID", UserID})
            RedemptionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"ComputerName", ComputerName})
            RedemptionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"HouseHoldID", HouseHoldID})
            RedemptionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"BeginDate", BeginDate})
            RedemptionHistory.HistoryDataset.ParameterValues.Rows.Add(New Object() {"EndDate", EndDate})
            ConnectionInformation.LoadConnectionInfo()
            RedemptionHistory.TransactionTypes = New QUALATIATransactionType(New dsQUALATIATransactionType)
            RedemptionHistory.TransactionTypes.LoadTransactionTypes()

            Dim request As String
            Dim response As String
            Dim Outcome As QUALATIATransactionOutcome

            ' Unlike the redemption loop in GetEBTTransactionHistory, RowInfo is reset at the
            ' start of every pass, continuation passes included. The exit test reads the RowInfo
            ' that DeserializeRedemptionResponse sets.
            Do
                'Following assignment was done otherwise the response is still considered as a continuation message and the parser behaves accordingly.
                RedemptionHistory.RowInfo = Nothing
                request = RedemptionHistory.GetSerializedRedemptionRequest(HouseHoldID, _
                                                                           BeginDate, _
                                                                           EndDate, _
                                                                           ConnectionInformation, _
                                                                           clinicId, _
                                                                           agencyId)
                response = Transaction.SendOnlineTransaction(request, "3400", _
                                                             UserID, ComputerName, _
                                                             ConnectionInformation.RedemptionHistorySOAPAction, _
                                                             ConnectionInformation, "")
                ' Extract and log any errors that occurred on the QUALATIA Server
                Outcome = RedemptionHistory.DeserializeRedemptionResponse(response)
                ' A server error thrown here stops the loop, and the Catch turns it into the XML
                ' response.
                Outcome.CheckForErrors()
                '  Do until returned all the information
                If RedemptionHistory.RowInfo.CONTINUATION_IND = "0" Then Exit Do

            Loop


            ' The accepted dataset is what Finally serializes when every pass succeeded.
            RedemptionHistory.HistoryDataset.AcceptChanges()
            ex = RedemptionHistory.HistoryDataset
        Catch exc As Exception
            ex = exc
        Finally
            If ex IsNot Nothing Then
                dsTranslator.WriteXMLResponse(ex, xmlResponse, "", "")
                dsTranslator = Nothing
            End If
        End Try
        Return xmlResponse
    End Function

    ''' <summary>
    ''' Checks whether the member has any outstanding checks.
    ''' </summary>
    Public Function HasOutstandingChecks(ByVal StateWicID As String) As Boolean
        ' Counts food instruments of delivery type 'C' for one member that are not voided and
        ' whose set's last use date is after today's date. Any count above zero means True.
        Dim sql As String
        Dim CheckCount As Integer = 0

        ' The cutoff date is passed as a date parameter. The test is strictly greater, so
        ' checks whose last use date is today are not counted as outstanding.
        sql = "SELECT COUNT(FI.FOODINSTRUMENTID) FROM FOODINSTRUMENTSET FIS " & _
                "INNER JOIN FOODINSTRUMENT FI ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID " & _
                "WHERE (FIS.STATEWICID = @StateWicId) AND (FI.DELIVERYSYSTEMTYPE = 'C') AND (FI.VOIDEDDATE IS NULL) AND (FIS.LASTUSEDATE > @CutoffDate)"

        ' Defaults to False. There is no Catch, so a database error propagates unchanged after
        ' Finally runs.
        HasOutstandingChecks = False
        Try
            Using dbCommand As New SqlCommand(sql)
                dbCommand.Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = If(StateWicID, String.Empty)
                ' Today carries no time of day, so the cutoff is midnight at the start of the
                ' current day.
                dbCommand.Parameters.Add("@CutoffDate", SqlDbType.DateTime).Value = Today
                If DBHelper.inTransaction Then dbCommand.Transaction = DBHelper.Transaction
                ' The command joins the shared transaction when one is open, and the scalar count
                ' is converted to Integer.
                CheckCount = DBUtil.ExecuteScalar(dbCommand, DBHelper.DatabaseConnection)
            End Using
            ' A count of 2 gives True, and a count of 0 gives False.
            HasOutstandingChecks = (CheckCount > 0)
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Function

    ''' <summary>
    ''' Looks up the tray value for one printer, state and tray combination. The result is read as
    ''' an Integer: 0 becomes an empty string, and any other number becomes its decimal text, so 7
    ''' returns "7".
    ''' </summary>
    Public Function GetPrinterTrayHexValue(ByVal printerName As String, ByVal stateUsed As String, ByVal TrayCombo As Integer) As String

        Try
            Dim sb As New System.Text.StringBuilder
            Dim strSql As String = String.Empty
            Dim result As Integer

            ' TrayCombo is an Integer, so only digits (and a possible minus sign) are appended to
            ' the SQL. The printer and state values go in as parameters.
            strSql = "SELECT printertrayconfig.TRAYHEXVALUE FROM printerconfig JOIN printertrayconfig ON PRINTERCONFIG.PRINTERID=PRINTERTRAYCONFIG.PRINTERID WHERE PRINTERCONFIG.printerid=@PrinterName and STATEUSED=@StateUsed and TrayCombovalue=" & TrayCombo

            Using dbCommand As New SqlCommand(strSql)
                dbCommand.Parameters.Add("@PrinterName", SqlDbType.VarChar).Value = If(printerName, String.Empty)
                dbCommand.Parameters.Add("@StateUsed", SqlDbType.VarChar).Value = If(stateUsed, String.Empty)
                If DBHelper.inTransaction Then dbCommand.Transaction = DBHelper.Transaction
                ' In VB, Nothing converts to 0, so a lookup that finds no row and yields Nothing
                ' gives the same empty result as a stored 0.
                result = DBUtil.ExecuteScalar(dbCommand, DBHelper.DatabaseConnection)
            End Using

            ' Zero is treated as "no value", so a stored 0 cannot be told apart from a missing
            ' row.
            If result = 0 Then
                Return String.Empty
            Else
                Return result
            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


    ''' <summary>
    ''' Same lookup as GetPrinterTrayHexValue, but reads TRAYRAWKIND. It has the same rule of 0
    ''' meaning an empty string.
    ''' </summary>
    Public Function GetPrinterTrayRawKind(ByVal printerName As String, ByVal stateUsed As String, ByVal TrayCombo As Integer) As String

        Try

            Dim sb As New System.Text.StringBuilder
            Dim strSql As String = String.Empty
            Dim result As Integer

            strSql = "SELECT printertrayconfig.TRAYRAWKIND FROM printerconfig JOIN printertrayconfig ON PRINTERCONFIG.PRINTERID=PRINTERTRAYCONFIG.PRINTERID WHERE PRINTERCONFIG.printerid=@PrinterName and STATEUSED=@StateUsed and TrayCombovalue=" & TrayCombo

            Using dbCommand As New SqlCommand(strSql)
                dbCommand.Parameters.Add("@PrinterName", SqlDbType.VarChar).Value = If(printerName, String.Empty)
                dbCommand.Parameters.Add("@StateUsed", SqlDbType.VarChar).Value = If(stateUsed, String.Empty)
                If DBHelper.inTransaction Then dbCommand.Transaction = DBHelper.Transaction
                result = DBUtil.ExecuteScalar(dbCommand, DBHelper.DatabaseConnection)
            End Using

            ' Any non-zero Integer is returned as its decimal text.
            If result = 0 Then
                Return String.Empty
            Else
                Return result
            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every printerconfig column for printers whose STATEUSED matches. A Nothing state is
    ''' sent as an empty string.
    ''' </summary>
    Public Function GetPrintersForGivenState(ByVal stateUsed As String) As DataSet
        Dim ds As New DataSet
        Try

            Dim strsql As New System.Text.StringBuilder
            strsql.Append("SELECT * ")

            strsql.Append("FROM printerconfig ")
            strsql.Append("WHERE STATEUSED = @StateUsed ")

            Using dbCommand As New SqlCommand(strsql.ToString())
                dbCommand.Parameters.Add("@StateUsed", SqlDbType.VarChar).Value = If(stateUsed, String.Empty)
                ' An empty result still returns a DataSet with one empty table, because Fill
                ' creates the table from the query's columns.
                ds = ExecuteParameterizedDataSet(dbCommand)
            End Using

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        ' The return happens after Finally, so the connection has already been closed when no
        ' transaction is open.
        Return ds

    End Function

    ''' <summary>
    ''' This function identifies whether the risk factor is from the previous current certification.
    ''' </summary>
    Public Function IsRiskFactorFromPreviousCert(ByVal stateWicId As String, ByVal riskFactorId As String) As Boolean
        ' The member's active certification is the pending one when present, otherwise the current
        ' one. The answer is True when an earlier-starting certification contact of the same
        ' member has the given risk factor.
        Try
            Dim ds As New DataSet
            Dim sb As New System.Text.StringBuilder
            sb.Append("SELECT cc1.CERTIFICATIONID " & vbCrLf)
            sb.Append("FROM MEMBER m " & vbCrLf)
            sb.Append("JOIN CERTCONTACT cc1 on COALESCE(m.PENDINGCERTIFICATIONID, m.CERTIFICATIONID) = cc1.CERTIFICATIONID " & vbCrLf)
            sb.Append("WHERE m.STATEWICID = @StateWicId " & vbCrLf)
            sb.Append("AND EXISTS " & vbCrLf)
            sb.Append("( " & vbCrLf)
            sb.Append("   SELECT cc2.CERTIFICATIONID from MEMBER m " & vbCrLf)
            sb.Append("   JOIN CERTCONTACT cc2 on m.STATEWICID = cc2.STATEWICID " & vbCrLf)
            sb.Append("   JOIN RISKFACTOR rf on cc2.CERTIFICATIONID = rf.CERTIFICATIONID " & vbCrLf)
            sb.Append("   WHERE rf.RISKFACTORID = @RiskFactorId " & vbCrLf)
            sb.Append("   AND m.STATEWICID = @StateWicId " & vbCrLf)
            ' This correlated comparison ties the inner search to the outer cc1 row. Only
            ' certifications that started strictly earlier count, so a risk factor on the active
            ' certification itself does not make the result True.
            sb.Append("   AND cc2.CERTSTARTDATE < cc1.CERTSTARTDATE " & vbCrLf)
            sb.Append(") " & vbCrLf)
            Using dbCommand As New SqlCommand(sb.ToString)
                dbCommand.Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = If(stateWicId, String.Empty)
                dbCommand.Parameters.Add("@RiskFactorId", SqlDbType.VarChar).Value = If(riskFactorId, String.Empty)
                ds = ExecuteParameterizedDataSet(dbCommand)
            End Using
            ' The outer query can return several rows, one per contact on the active
            ' certification. Only whether any row exists matters.
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function is to identify whether the GestationalDiabetes is set from the previous pregnancy.
    ''' </summary>
    Public Function IsGestationalDiabetesColumnSetFromPreviousCert(ByVal stateWicId As String) As Boolean
        ' The active certification (pending if present, otherwise current) must be linked to a
        ' pregnancy. The answer is True when an earlier-starting certification contact of the same
        ' member is linked to a pregnancy flagged GESTATIONALDIABETES 'Y'.
        Try
            Dim ds As New DataSet
            Dim sb As New System.Text.StringBuilder
            sb.Append("SELECT cc1.CERTSTARTDATE " & vbCrLf)
            sb.Append("FROM  MEMBER m1 " & vbCrLf)
            sb.Append("JOIN CERTCONTACT cc1 on COALESCE(m1.PENDINGCERTIFICATIONID, m1.CERTIFICATIONID) = cc1.CERTIFICATIONID " & vbCrLf)
            ' The inner JOIN drops members whose active certification contact has no pregnancy, so
            ' for them the result is False.
            sb.Append("JOIN  PREGNANCY p1  on p1.PREGNANCYID = cc1.PREGNANCYID " & vbCrLf)
            sb.Append("WHERE m1.STATEWICID = @StateWicId " & vbCrLf)
            sb.Append("AND exists " & vbCrLf)
            sb.Append("( " & vbCrLf)
            sb.Append("   select p2.PREGNANCYID " & vbCrLf)
            sb.Append("   from member m2 " & vbCrLf)
            sb.Append("   JOIN PREGNANCY p2 on m2.STATEWICID = p2.STATEWICID " & vbCrLf)
            sb.Append("   JOIN CERTCONTACT cc2 on p2.PREGNANCYID = cc2.PREGNANCYID " & vbCrLf)
            ' The WOMAN join in the subquery requires a WOMAN row for the member before any
            ' earlier pregnancy can count.
            sb.Append("   JOIN WOMAN w2 on m2.STATEWICID = w2.STATEWICID " & vbCrLf)
            sb.Append("   WHERE m2.STATEWICID = @StateWicId " & vbCrLf)
            sb.Append("     AND p2.GESTATIONALDIABETES = 'Y' " & vbCrLf)
            sb.Append("     AND cc2.CERTSTARTDATE < cc1.CERTSTARTDATE " & vbCrLf)
            sb.Append(") " & vbCrLf)
            Using dbCommand As New SqlCommand(sb.ToString)
                dbCommand.Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = If(stateWicId, String.Empty)
                ds = ExecuteParameterizedDataSet(dbCommand)
            End Using
            ' Returns True only when the outer query returned at least one row.
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Checks for the existence of the HouseholdLock.
    ''' This function validates the lock status of the household and creates a household lock if none exists or the latest one has been unlocked.
    ''' </summary>
    ''' <param name="householdId"></param>
    ''' <param name="userId"></param>
    ''' <param name="machineId"></param>
    ''' <returns>The household lock rows, latest first</returns>
    Public Function CheckForHouseholdLock(ByVal householdId As String, _
                                    ByVal stateWicId As String, _
                                    ByVal userId As String, _
                                    ByVal machineId As String) As DataSet
        ' Reads all of the household's lock rows, newest HouseholdLockId first. A new lock is
        ' created when there are none, or when the newest row has UnlockedDttm set.
        Try
            Dim ds As New DataSet
            Dim sb As New System.Text.StringBuilder
            sb.Append("SELECT * FROM HouseholdLock " & vbCrLf)
            sb.Append("WHERE HouseholdId = @HouseholdId " & vbCrLf)
            sb.Append("ORDER BY HouseholdLockId DESC" & vbCrLf)
            Using dbCommand As New SqlCommand(sb.ToString)
                dbCommand.Parameters.Add("@HouseholdId", SqlDbType.VarChar).Value = If(householdId, String.Empty)
                ds = ExecuteParameterizedDataSet(dbCommand)
            End Using
            ' A household with no lock rows gets its first lock in the AvailableForCertification
            ' state.
            If ds.Tables(0).Rows.Count = 0 Then 'table has no data
                CreateHouseholdLock(householdId, stateWicId, userId, machineId, HouseholdLockState.AvailableForCertification)

            ElseIf Not IsDBNull(ds.Tables(0).Rows(0)("UnlockedDttm")) Then 'latest entry has been unlocked
                ' Whether or not BenefitsIssuedDttm is set, the new lock is created in the
                ' AvailableForCertification state.
                If IsDBNull(ds.Tables(0).Rows(0)("BenefitsIssuedDttm")) Then
                    CreateHouseholdLock(householdId, stateWicId, userId, machineId, HouseholdLockState.AvailableForCertification)
                Else
                    CreateHouseholdLock(householdId, stateWicId, userId, machineId, HouseholdLockState.AvailableForCertification)
                End If

            End If

            ' The returned rows were read before any CreateHouseholdLock call, so they do not
            ' include a lock created during this call.
            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Binds the caller's command to DBHelper's connection and, when one is open, its transaction,
    ''' then fills a new DataSet. Callers read Tables(0), which is the table for their single
    ''' SELECT.
    ''' </summary>
    Private Function ExecuteParameterizedDataSet(ByVal dbCommand As SqlCommand) As DataSet
        Dim ds As New DataSet
        dbCommand.Connection = DBHelper.DatabaseConnection
        If DBHelper.inTransaction Then dbCommand.Transaction = DBHelper.Transaction
        ' Fill opens the connection if it is closed and closes it again afterwards. An already
        ' open connection, as during a transaction, is left open.
        Using dataAdapter As New SqlDataAdapter(dbCommand)
            dataAdapter.Fill(ds)
        End Using
        Return ds
    End Function

End Class
