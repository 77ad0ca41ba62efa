' Manager classes wrap typed datasets for EBT MAR approvals, MAR categories, per-product MAR
' overrides, MAR calculation settings, notification recipients and redemption queries. Alongside
' them are plain business objects for educational buys and event/follow-up log items. Each manager
' keeps the dataset reference handed to its constructor. Its Load methods fill tables through
' DBHelper, its Add and Update methods change rows in memory and mark them in a Flag column ("I",
' "U", "D", or " " once saved), and its Save methods write the flagged rows to the database one at
' a time. Every method that reaches the database closes DBHelper's connection in a Finally block
' unless DBHelper reports an open transaction, so the connection stays open across calls only
' inside such a transaction.
Imports WIC.Common

''' <summary>
''' Turns reviewer decisions on pending MAR entries into database changes: rows in the MARApproval
''' table carry an Approved value, and saving either activates or removes the matching future-dated
''' dbo.EBTMAR row.
''' </summary>
Public Class EBTMARApproval

    Inherits Common.BusinessManagerBase

#Region "Private Variables"
    ''' <summary>
    ''' The constructor stores the caller's dataset object itself, so rows deleted during a save
    ''' vanish from the caller's view of the same dataset.
    ''' </summary>
    Private ds As dsEBTMARApproval
    ''' <summary>
    ''' Filled only inside SaveMARApproval, from DBHelper.User, with "BATCHUSER" when that user name
    ''' is blank.
    ''' </summary>
    Private mUserID As String
#End Region


#Region "Public properties"


    ''' <summary>
    ''' Replacing the dataset here redirects every later view and save on this instance to the new
    ''' object.
    ''' </summary>
    Public Property DataSet() As dsEBTMARApproval
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTMARApproval)
            ds = Value
        End Set
    End Property


#End Region


    Public Sub New(ByVal EBTMARApprovalDataSet As dsEBTMARApproval)
        ds = EBTMARApprovalDataSet
    End Sub

#Region "Public Methods"

    ''' <summary>
    ''' Returns the table's shared DefaultView, so a filter or sort set here stays on that view for
    ''' every other user of it; passing an empty string leaves the previous filter or sort untouched
    ''' rather than clearing it, e.g. MARApproval("PeerGroup = 3") followed by MARApproval() is
    ''' still filtered to peer group 3.
    ''' </summary>
    Public Function MARApproval(Optional ByVal filter As String = "", Optional ByVal sort As String = "") As DataView
        Dim dv As DataView = ds.MARApproval.DefaultView
        If filter.Length > 0 Then
            dv.RowFilter = filter
        End If
        If sort.Length > 0 Then
            dv.Sort = sort
        End If
        Return dv
    End Function


    ''' <summary>
    ''' Rows whose Approved value is neither "Approve" nor "Deny" are left in the table unchanged;
    ''' each decided row is written with its own statement, so if one statement throws, the rows
    ''' already handled stay written and removed from the dataset, and the rest stay pending.
    ''' </summary>
    Public Sub SaveMARApproval()
        Try
            mUserID = DBHelper.User

            ' A blank or all-space user name falls back to "BATCHUSER", so the MODIFYUSERID column
            ' always receives some value.
            If mUserID.Trim.Length = 0 Then
                mUserID = "BATCHUSER"
            End If

            ' The loop runs from the last index down because Delete can remove a newly added row
            ' from the collection outright; walking backwards keeps the indexes of rows not yet
            ' visited valid.
            For i As Integer = ds.MARApproval.Rows.Count - 1 To 0 Step -1
                Dim row As dsEBTMARApproval.MARApprovalRow = CType(ds.MARApproval.Rows(i), dsEBTMARApproval.MARApprovalRow)
                ' The comparison is exact and case-sensitive, so "approve" or "Approve " does not
                ' match and the row is skipped.
                If row.Approved = "Approve" Then
                    'On Approve we simply set ActiveDate of the future entry to current Date
                    Dim strSQL As New System.Text.StringBuilder
                    strSQL.Append("UPDATE dbo.EBTMAR ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append("   SET ACTIVEDATE = GetDate(), ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append("      MODIFYUSERID = '{UserID}', ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append("      MODIFYDTTM = GetDate() ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append(" WHERE PEERGROUP = {PeerGroup} ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append(" AND UPCCD = '{UPCCD}' ")
                    strSQL.Append(vbCrLf)
                    ' Only the row dated with the fixed future placeholder is touched, so an entry
                    ' already active for the same peer group and UPC is left as it was.
                    strSQL.Append(" AND ACTIVEDATE = Convert(datetime,'{EBTMARFutureDatePlaceholder}') ")
                    strSQL.Append(vbCrLf)
                    ' Placeholders are filled in after the whole text is built; doubling single
                    ' quotes keeps a quote in the user name or UPC inside its SQL literal, while
                    ' the peer group goes in unquoted as a number.
                    strSQL.Replace("{UserID}", mUserID.Replace("'", "''"))
                    strSQL.Replace("{PeerGroup}", CType(row.PeerGroup, String))
                    strSQL.Replace("{UPCCD}", row.UPCCD.Replace("'", "''"))
                    ' The date literal is turned into text by ToString under the current culture
                    ' and parsed back by SQL Server's Convert, so a match depends on both sides
                    ' reading the same date format.
                    strSQL.Replace("{EBTMARFutureDatePlaceholder}", #1/1/2099#.ToString)

                    ' Runs on DBHelper's connection without opening a transaction of its own; any
                    ' atomicity across rows comes only from a transaction the caller already
                    ' holds.
                    DBHelper.ExecuteNonQuery(strSQL.ToString())
                    ' The row is removed from the dataset only after its statement succeeds,
                    ' because an exception from the statement skips this line.
                    row.Delete()

                ElseIf row.Approved = "Deny" Then
                    Dim strSQL As New System.Text.StringBuilder
                    strSQL.Append("DELETE FROM dbo.EBTMAR ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append("WHERE PEERGROUP = {PeerGroup} ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append("AND UPCCD = '{UPCCD}' ")
                    strSQL.Append(vbCrLf)
                    strSQL.Append(" AND ACTIVEDATE = Convert(datetime,'{EBTMARFutureDatePlaceholder}') ")
                    strSQL.Append(vbCrLf)

                    strSQL.Replace("{PeerGroup}", CType(row.PeerGroup, String))
                    strSQL.Replace("{UPCCD}", row.UPCCD.Replace("'", "''"))
                    strSQL.Replace("{EBTMARFutureDatePlaceholder}", #1/1/2099#.ToString)

                    DBHelper.ExecuteNonQuery(strSQL.ToString())
                    row.Delete()
                End If
            Next
        Finally
            ' Inside a caller's transaction the connection is left open so that later statements
            ' can still join that transaction.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

End Class


''' <summary>
''' Carries the dataset of categories that still need an initial MAR value and loads it.
''' </summary>
Public Class EBTMARCats

    Inherits Common.BusinessManagerBase

#Region "Private Variables"
    ''' <summary>
    ''' Holds the MARCats table that LoadMARCats appends to; set by the constructor or the DataSet
    ''' property.
    ''' </summary>
    Private ds As dsEBTMARCats
#End Region


#Region "Public properties"


    Public Property DataSet() As dsEBTMARCats
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTMARCats)
            ds = Value
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Keeps the caller's dataset reference, so loaded rows appear directly in the caller's
    ''' dataset.
    ''' </summary>
    Public Sub New(ByVal EBTDataSet As dsEBTMARCats)
        ds = EBTDataSet
    End Sub

    ''' <summary>
    ''' Adds one row for each peer group and EBT category whose authorized products became
    ''' active (StartDate) between startDate and endDate and still have no MAR above zero in
    ''' that peer group: Cnt is how many such products the category has; CurrentMar stays null
    ''' until a value is entered. Cash value benefit products (category 19) take no MAR.
    ''' </summary>
    Public Sub LoadMARCats(ByVal startDate As Date, ByVal endDate As Date)
        Dim sql As New System.Text.StringBuilder
        sql.Append("SELECT CONVERT(varchar(10), PG.PEERGROUP) AS PeerGroup, UPC.FOODCATEGORYCD AS Cat, " & vbNewLine)
        sql.Append("       MAX(CS.FOODCATDESCRIPTION) AS CatDesc, COUNT(*) AS Cnt " & vbNewLine)
        sql.Append("FROM dbo.EBTAUTHORIZEDUPC UPC " & vbNewLine)
        ' Pairing every product with every peer group and then grouping gives a separate category
        ' count for each peer group.
        sql.Append("CROSS JOIN dbo.PEERGROUP PG " & vbNewLine)
        ' A LEFT JOIN keeps products with no subcategory description, and MAX in the select list
        ' picks one description per category group.
        sql.Append("LEFT JOIN dbo.EBTFOODCATSUBCATEGORY CS ON CS.FOODCATEGORYCD = UPC.FOODCATEGORYCD " & vbNewLine)
        sql.Append("                                   AND CS.FOODSUBCATEGORYCD = UPC.FOODSUBCATEGORYCD " & vbNewLine)
        sql.Append("WHERE UPC.STARTDATE BETWEEN @StartDate AND @EndDate " & vbNewLine)
        sql.Append("  AND UPC.FOODCATEGORYCD IS NOT NULL AND UPC.FOODCATEGORYCD <> @CvbCategory " & vbNewLine)
        sql.Append("  AND NOT EXISTS (SELECT 1 FROM dbo.EBTMAR M " & vbNewLine)
        sql.Append("                  WHERE M.PEERGROUP = PG.PEERGROUP " & vbNewLine)
        ' Converting both UPC codes to bigint makes codes that differ only in leading zeros
        ' compare equal, e.g. '000123' and '123' both become 123.
        sql.Append("                    AND CONVERT(bigint, M.UPCCD) = CONVERT(bigint, UPC.UPCCD) " & vbNewLine)
        sql.Append("                    AND M.MARUPC > 0) " & vbNewLine)
        sql.Append("GROUP BY PG.PEERGROUP, UPC.FOODCATEGORYCD " & vbNewLine)
        sql.Append("ORDER BY PG.PEERGROUP, UPC.FOODCATEGORYCD ")

        ' The cast requires DBHelper's connection to be a SqlConnection; any other connection type
        ' makes the cast throw before the query runs.
        Dim command As New System.Data.SqlClient.SqlCommand(sql.ToString, CType(DBHelper.DatabaseConnection, System.Data.SqlClient.SqlConnection))
        Try
            ' A SqlCommand on a connection with an active transaction must carry that transaction,
            ' otherwise ADO.NET rejects its execution.
            If DBHelper.inTransaction Then
                command.Transaction = CType(DBHelper.Transaction, System.Data.SqlClient.SqlTransaction)
            End If
            command.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = startDate
            command.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = endDate
            ' The excluded category is passed as a two-character varchar parameter rather than
            ' written into the SQL text.
            command.Parameters.Add("@CvbCategory", SqlDbType.VarChar, 2).Value = "19"
            ' If the connection is closed, SqlDataAdapter.Fill opens it and closes it again
            ' itself; the Finally block handles the case where it was already open.
            Using adapter As New System.Data.SqlClient.SqlDataAdapter(command)
                ' Fill adds to whatever rows MARCats already holds, so loading twice without
                ' clearing the table gives repeated results unless the table's key makes them
                ' merge.
                adapter.Fill(ds.MARCats)
            End Using
        Finally
            ' Disposed in Finally so that the command is released even when parameter setup or
            ' Fill throws.
            command.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class


''' <summary>
''' Loads a per-product MAR grid for one peer group and lets callers change a product's current MAR
''' in memory; nothing in this class writes the grid back to the database.
''' </summary>
Public Class EBTMAROverride

    Inherits Common.BusinessManagerBase

#Region "Private Variables"
    Private ds As dsEBTMAROverride
    ''' <summary>
    ''' Declared with the MARVariables row type of another dataset, but it is not assigned anywhere
    ''' in this class.
    ''' </summary>
    Private mMARVariables As dsEBTMARVariables.MARVariablesRow
#End Region


#Region "Public properties"


    Public Property DataSet() As dsEBTMAROverride
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTMAROverride)
            ds = Value
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Keeps the caller's dataset reference; LoadMAROverride and UpdateMARRow both work on its
    ''' MAROverride table.
    ''' </summary>
    Public Sub New(ByVal EBTMAROverrideDataSet As dsEBTMAROverride)
        ds = EBTMAROverrideDataSet
    End Sub

    ''' <summary>
    ''' Adds one row for each authorized product of the peer group, oldest activation first:
    ''' its category and subcategory, description, quantity and unit, the MAR in force now
    ''' (CurrentMAR, with its category MAR) and the one before it (PreviousMAR), 0 where there
    ''' is none, and the name of the product's MAR calculation method. onlyZeroValues keeps the products
    ''' with no MAR above zero; onlyActivatedInPeriod keeps those whose StartDate falls
    ''' between startDate and endDate.
    ''' </summary>
    Public Sub LoadMAROverride(ByVal startDate As Date, ByVal endDate As Date, ByVal peerGroup As String, _
                               ByVal onlyZeroValues As Boolean, ByVal onlyActivatedInPeriod As Boolean)
        Dim sql As New System.Text.StringBuilder
        sql.Append("SELECT PG.PEERGROUP AS PeerGroup, UPC.FOODCATEGORYCD AS Cat, UPC.FOODSUBCATEGORYCD AS Subcat, " & vbNewLine)
        sql.Append("       CS.FOODSUBCATDESCRIPTION AS SubcatDesc, CONVERT(bigint, UPC.UPCCD) AS UPC, " & vbNewLine)
        sql.Append("       UPC.UPCDESCRIPTION AS UPCDescription, UPC.QUANTITY AS Quantity, UPC.UNITOFMEASURECD AS UnitOfMeasureCD, " & vbNewLine)
        sql.Append("       ISNULL(CUR.MARUPC, 0) AS CurrentMAR, ISNULL(PRV.MARUPC, 0) AS PreviousMAR, " & vbNewLine)
        sql.Append("       ISNULL(CUR.MARCATSUBCAT, 0) AS CategoryMAR, 0 AS AveragePrice, 0 AS StandardDev, " & vbNewLine)
        ' The subquery yields NULL when no dictionary entry matches, and SQL Server raises an
        ' error if more than one entry matches the same method code.
        sql.Append("       ' ' AS Flag, (SELECT D.DESCRIPTION FROM dbo.REFERENCEDICTIONARY D WHERE D.CATEGORY = 'EBTMARCalcMethod' AND D.EXTERNALID = UPC.MARCALCMETHOD) AS CalculationMethod " & vbNewLine)
        sql.Append("FROM dbo.EBTAUTHORIZEDUPC UPC " & vbNewLine)
        ' A peer group number that is absent from dbo.PEERGROUP makes the join produce no rows at
        ' all.
        sql.Append("JOIN dbo.PEERGROUP PG ON PG.PEERGROUP = @PeerGroup " & vbNewLine)
        sql.Append("LEFT JOIN dbo.EBTFOODCATSUBCATEGORY CS ON CS.FOODCATEGORYCD = UPC.FOODCATEGORYCD " & vbNewLine)
        sql.Append("                                   AND CS.FOODSUBCATEGORYCD = UPC.FOODSUBCATEGORYCD " & vbNewLine)
        ' CUR is the latest EBTMAR row for the product dated no later than now, so pending
        ' future-dated rows never count as current; e.g. with active dates d1 < d2 < now < d3, CUR
        ' is the d2 row.
        sql.Append("LEFT JOIN dbo.EBTMAR CUR ON CUR.PEERGROUP = PG.PEERGROUP AND CONVERT(bigint, CUR.UPCCD) = CONVERT(bigint, UPC.UPCCD) " & vbNewLine)
        sql.Append("      AND CUR.ACTIVEDATE = (SELECT MAX(M.ACTIVEDATE) FROM dbo.EBTMAR M " & vbNewLine)
        sql.Append("                            WHERE M.PEERGROUP = PG.PEERGROUP AND M.UPCCD = CUR.UPCCD AND M.ACTIVEDATE <= GETDATE()) " & vbNewLine)
        ' PRV is the latest row strictly before CUR's date (d1 in the same example); when the
        ' product has no current row, CUR.UPCCD is NULL, PRV matches nothing, and PreviousMAR
        ' comes out as 0.
        sql.Append("LEFT JOIN dbo.EBTMAR PRV ON PRV.PEERGROUP = PG.PEERGROUP AND PRV.UPCCD = CUR.UPCCD " & vbNewLine)
        sql.Append("      AND PRV.ACTIVEDATE = (SELECT MAX(M.ACTIVEDATE) FROM dbo.EBTMAR M " & vbNewLine)
        sql.Append("                            WHERE M.PEERGROUP = PG.PEERGROUP AND M.UPCCD = CUR.UPCCD AND M.ACTIVEDATE < CUR.ACTIVEDATE) " & vbNewLine)
        sql.Append("WHERE UPC.ALLOWABLE = 'Y' AND UPC.FOODCATEGORYCD IS NOT NULL AND UPC.FOODSUBCATEGORYCD IS NOT NULL " & vbNewLine)
        ' ISNULL treats a missing current row and a stored MAR of 0 alike, so both kinds of
        ' product pass this filter.
        If onlyZeroValues Then
            sql.Append("  AND ISNULL(CUR.MARUPC, 0) = 0 " & vbNewLine)
        End If
        ' The dates only restrict rows when this flag is set; the two date parameters are still
        ' added below and are simply unused otherwise.
        If onlyActivatedInPeriod Then
            sql.Append("  AND UPC.STARTDATE BETWEEN @StartDate AND @EndDate " & vbNewLine)
        End If
        sql.Append("ORDER BY UPC.STARTDATE, UPC.UPCCD ")

        Dim command As New System.Data.SqlClient.SqlCommand(sql.ToString, CType(DBHelper.DatabaseConnection, System.Data.SqlClient.SqlConnection))
        Try
            If DBHelper.inTransaction Then
                command.Transaction = CType(DBHelper.Transaction, System.Data.SqlClient.SqlTransaction)
            End If
            ' CInt throws for a peer group string that is not numeric, before any SQL is sent; the
            ' Finally block still disposes the command.
            command.Parameters.Add("@PeerGroup", SqlDbType.Int).Value = CInt(peerGroup)
            command.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = startDate
            command.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = endDate
            Using adapter As New System.Data.SqlClient.SqlDataAdapter(command)
                ' As with MARCats, rows are added to the table's existing contents, merged only
                ' where the table's key matches.
                adapter.Fill(ds.MAROverride)
            End Using
        Finally
            command.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region "Public Methods"
    ''' <summary>
    ''' Finds the row by its PeerGroup and UPC key; if no row matches, Find returns Nothing and the
    ''' next assignment throws. AcceptChanges leaves the row Unchanged, so the "U" Flag, not the
    ''' RowState, is what records the edit.
    ''' </summary>
    Public Sub UpdateMARRow(ByVal peerGroup As Integer, ByVal UPC As Long, ByVal MAR As Double)
        Dim row As dsEBTMAROverride.MAROverrideRow
        row = ds.MAROverride.FindByPeerGroupUPC(peerGroup, UPC)
        row.CurrentMAR = MAR
        row.Flag = "U"
        row.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Same shared-DefaultView behaviour as the approval view: empty arguments keep any earlier
    ''' filter or sort.
    ''' </summary>
    Public Function MAROverride(Optional ByVal filter As String = "", Optional ByVal sort As String = "") As DataView
        Dim dv As DataView = ds.MAROverride.DefaultView
        If filter.Length > 0 Then
            dv.RowFilter = filter
        End If
        If sort.Length > 0 Then
            dv.Sort = sort
        End If
        Return dv
    End Function

#End Region

End Class

#Region "EBTMARVariables"
''' <summary>
''' Holds MAR calculation settings rows; callers add a new settings row or stamp the last
''' calculation time, and SaveMARVariables writes rows according to their Flag.
''' </summary>
Public Class EBTMARVariables
    Inherits WIC.Common.BusinessManagerBase

#Region "Private Variables"
    ''' <summary>
    ''' Every method here reads or sorts this dataset's MARVariables table, including its shared
    ''' DefaultView.
    ''' </summary>
    Private ds As dsEBTMARVariables
    Private mUserID As String
#End Region


#Region "Public properties"


    Public Property DataSet() As dsEBTMARVariables
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTMARVariables)
            ds = Value
        End Set
    End Property

    ''' <summary>
    ''' SaveMARVariables overwrites this value from DBHelper.User, so a user ID set through this
    ''' property is replaced when saving.
    ''' </summary>
    Public Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal Value As String)
            mUserID = Value
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Keeps the caller's dataset reference; no query runs until LoadMARVariables is called.
    ''' </summary>
    Public Sub New(ByVal EBTMARVariables As dsEBTMARVariables)
        ds = EBTMARVariables
    End Sub

    ''' <summary>
    ''' Adds every stored settings row from dbo.EBTMARVARIABLE, each flagged " " (saved).
    ''' </summary>
    Public Sub LoadMARVariables()
        Dim sql As New System.Text.StringBuilder
        sql.Append("SELECT EBTMARVARIABLEID AS EBTMARVariableID, DAYSBETWEENRECALCULATIONS AS DaysBetweenRecalculations, " & vbNewLine)
        sql.Append("       MINCLAIMSBEFOREACCEPT AS MinClaimsBeforeAccept, STDDEVABOVEMEAN AS StdDevAboveMean, " & vbNewLine)
        sql.Append("       MAXPERCENTTOLERANCE AS MaxPercentTolerance, DAYSINPASTTOEVALUATE AS DaysInPastToEvaluate, " & vbNewLine)
        sql.Append("       LASTMARCALCULATION AS LastMARCalculation, CREATEUSERID AS CreateUserID, CREATEDTTM AS CreateDateTime, " & vbNewLine)
        sql.Append("       MODIFYUSERID AS ModifyUserID, MODIFYDTTM AS ModifyDateTime, ' ' AS Flag " & vbNewLine)
        sql.Append("FROM dbo.EBTMARVARIABLE ")
        Try
            Dim table As DataTable = ds.MARVariables
            ' Rows are loaded straight into the typed table, with Flag " " from the query so that
            ' no loaded row is re-saved.
            DBHelper.FillTable(sql.ToString, table)
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region "Public Methods"

    ''' <summary>
    ''' The ID assigned here is only a local one; SaveMARVariables replaces it with the ID the
    ''' database generates, which can differ when the database already holds higher IDs.
    ''' </summary>
    Public Sub AddEBTMARVariableRow(ByVal DaysBetweenRecalculations As Integer, ByVal DaysInPastToEvaluate As Integer, _
                                    ByVal MinClaimsBeforeAccept As Integer, ByVal StdDevAboveMean As Double, ByVal LastMARCalculation As DateTime, ByVal MaxPercentTolerance As Double)
        Dim row As dsEBTMARVariables.MARVariablesRow = ds.MARVariables.NewMARVariablesRow
        row.EBTMARVariableID = GetNextEBTMARVariableID()
        row.DaysBetweenRecalculations = DaysBetweenRecalculations
        row.DaysInPastToEvaluate = DaysInPastToEvaluate
        row.MinClaimsBeforeAccept = MinClaimsBeforeAccept
        row.StdDevAboveMean = StdDevAboveMean
        row.MaxPercentTolerance = MaxPercentTolerance
        row.LastMARCalculation = LastMARCalculation
        row.Flag = "I"
        ' The row is added without AcceptChanges, so it stays in the Added state as well as
        ' carrying Flag "I".
        ds.MARVariables.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Stamps the row that MarVariables() returns, i.e. the highest ID; with an empty table that
    ''' lookup gives Nothing and the assignment throws. AcceptChanges commits every row in the
    ''' table, including rows still flagged "I", so only the Flag values mark what SaveMARVariables
    ''' must write.
    ''' </summary>
    Public Sub UpdateLastMARCalculation(ByVal LastCalculateDate As DateTime)
        Dim row As dsEBTMARVariables.MARVariablesRow = MarVariables()
        row.LastMARCalculation = LastCalculateDate
        row.Flag = "U"
        ds.MARVariables.AcceptChanges()
    End Sub

    ''' <summary>
    ''' With DefaultValues the lowest ID is chosen, otherwise the highest; e.g. IDs 1, 2 and 5 give
    ''' 1 or 5. On an empty table the lookup uses ID 0 and returns Nothing unless a row with ID 0
    ''' exists. The sort is set on the shared DefaultView and stays there afterwards.
    ''' </summary>
    Public Function MarVariables(Optional ByVal DefaultValues As Boolean = False) As dsEBTMARVariables.MARVariablesRow
        Dim dv As DataView = ds.MARVariables.DefaultView
        Dim VariableId As Long = 0
        If dv.Count > 0 Then
            If DefaultValues Then
                dv.Sort = "EBTMARVariableID asc"
            Else
                dv.Sort = "EBTMARVariableID desc"
            End If
            ' The value is read as Int64 and then narrowed to Integer, so an ID beyond the Integer
            ' range throws an overflow.
            VariableId = Convert.ToInt64(dv.Item(0)("EBTMARVariableID"))
        End If
        Return ds.MARVariables.FindByEBTMARVariableID(CType(VariableId, Integer))
    End Function


#End Region

#Region "Private methods"

    ''' <summary>
    ''' Returns the highest ID plus one, e.g. 1, 2 and 5 give 6, and 1 for an empty table; the
    ''' assignments to the function name set the value returned, and the descending sort remains on
    ''' the shared view.
    ''' </summary>
    Private Function GetNextEBTMARVariableID() As Integer
        Dim dv As DataView = ds.MARVariables.DefaultView
        GetNextEBTMARVariableID = 1
        If dv.Count > 0 Then
            dv.Sort = "EBTMARVariableID desc"
            GetNextEBTMARVariableID = CInt(dv.Item(0)("EBTMARVariableID")) + 1
        End If
    End Function

    ''' <summary>
    ''' Rows flagged "I" are inserted and given the database's ID, rows flagged "U" have only their
    ''' last calculation time and modify columns updated, and all other rows are skipped; Flag
    ''' becomes " " only after a row's statement succeeds.
    ''' </summary>
    Public Sub SaveMARVariables()
        Dim sb As New System.Text.StringBuilder

        Try
            mUserID = DBHelper.User

            If mUserID.Trim.Length = 0 Then
                mUserID = "BATCHUSER"

            End If

            For Each row As dsEBTMARVariables.MARVariablesRow In ds.MARVariables.Rows
                ' One builder is reused, so it must be cleared before each row's statement is
                ' assembled.
                sb.Clear()
                If row.Flag = "I" Then
                    ' The new ID is worked out on the server as the highest stored ID plus one (1
                    ' for an empty table) and returned by the final select in the same batch.
                    sb.Append("declare @id int set @id = (Select isnull(Max(EBTMARVARIABLEID), 0) + 1 From dbo.EBTMARVARIABLE) ")
                    sb.Append(vbCrLf)
                    sb.Append("Insert into dbo.EBTMARVARIABLE(EBTMARVARIABLEID,DAYSBETWEENRECALCULATIONS,DAYSINPASTTOEVALUATE, ")
                    sb.Append(vbCrLf)
                    sb.Append("								MINCLAIMSBEFOREACCEPT, MAXPERCENTTOLERANCE,STDDEVABOVEMEAN, ")
                    sb.Append(vbCrLf)
                    sb.Append("								LASTMARCALCULATION,CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) ")
                    sb.Append(vbCrLf)
                    ' The numbers and the date go into the SQL text through their default string
                    ' forms, so the statement relies on the current culture's decimal and date
                    ' formats being ones SQL Server accepts.
                    sb.Append("Values(@id, " & row.DaysBetweenRecalculations & "," & row.DaysInPastToEvaluate & "," & vbCrLf)
                    sb.Append(row.MinClaimsBeforeAccept & "," & row.MaxPercentTolerance & "," & row.StdDevAboveMean & ", " & vbCrLf)
                    sb.Append("convert(datetime,'" & row.LastMARCalculation & "'), '" & mUserID.Replace("'", "''") & "', GetDate(),'" & mUserID.Replace("'", "''") & "', GetDate()) " & vbCrLf)
                    sb.Append("select @id  ")
                    sb.Append(vbCrLf)
                    ' ExecuteScalar returns the generated @id; it is read as Int64, narrowed to
                    ' Integer, and replaces the local ID on the row.
                    row.EBTMARVariableID = CInt(Convert.ToInt64(DBHelper.ExecuteScalar(sb.ToString)))
                    row.Flag = " "


                ElseIf row.Flag = "U" Then
                    sb.Append("update dbo.EBTMARVARIABLE ")
                    sb.Append(vbCrLf)
                    sb.Append("set LASTMARCALCULATION = convert(datetime,'" & row.LastMARCalculation.ToString & "'), ")
                    sb.Append(vbCrLf)
                    sb.Append("	MODIFYUSERID = '" & mUserID.Replace("'", "''") & "', ")
                    sb.Append(vbCrLf)
                    sb.Append("    MODIFYDTTM = GetDate() ")
                    sb.Append(vbCrLf)
                    sb.Append("where EBTMARVARIABLEID = " & row.EBTMARVariableID)
                    DBHelper.ExecuteNonQuery(sb.ToString)
                    row.Flag = " "

                End If
            Next

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

End Class
#End Region

''' <summary>
''' Keeps the list of people to notify for EBT processes; edits are made in memory with Flag values
''' and then applied record by record through DBHelper's object save, load and delete calls.
''' </summary>
Public Class EBTNotification

    Inherits Common.BusinessManagerBase

#Region "Private Variables"

    Private ds As dsEBTNotification
    ''' <summary>
    ''' Set from DBHelper.User when saving, falling back to "BATCHUSER" when that name is blank.
    ''' </summary>
    Private mUserID As String

#End Region


#Region "Public properties"

    Public Property DataSet() As dsEBTNotification
        Get
            Return ds
        End Get
        Set(ByVal Value As dsEBTNotification)
            ds = Value
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Keeps the caller's dataset reference, so added rows and cleared flags show up in the
    ''' caller's dataset.
    ''' </summary>
    Public Sub New(ByVal EBTNotificationDataSet As dsEBTNotification)
        ds = EBTNotificationDataSet
    End Sub

    ''' <summary>
    ''' Adds every stored notification row from dbo.EBTNOTIFICATION, each flagged " " (saved).
    ''' </summary>
    Public Sub LoadEBTNotification()
        Dim sql As New System.Text.StringBuilder
        sql.Append("SELECT NOTIFICATIONID AS NotificationID, FIRSTNAME AS FirstName, LASTNAME AS LastName, " & vbNewLine)
        sql.Append("       EMAIL AS Email, PROCESSTYPE AS ProcessType, ' ' AS Flag " & vbNewLine)
        sql.Append("FROM dbo.EBTNOTIFICATION ")
        Try
            Dim table As DataTable = ds.EBTNotification
            ' Loaded rows carry Flag " " from the query, so they are not written again until a
            ' caller changes their flag.
            DBHelper.FillTable(sql.ToString, table)
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region "Public Methods"

    ''' <summary>
    ''' ds.AcceptChanges at the end commits the whole dataset, so the new row is marked for
    ''' insertion only by its "I" Flag, not by its RowState.
    ''' </summary>
    Public Sub AddEBTNotificationRow(ByVal firstName As String, ByVal lastName As String, ByVal email As String, ByVal processType As String)
        Dim row As dsEBTNotification.EBTNotificationRow = ds.EBTNotification.NewEBTNotificationRow
        ' The local ID is used only inside the dataset; SaveEBTNotification asks the database for
        ' its own ID when inserting.
        row.NotificationID = GetNextNotificationID()
        row.FirstName = Common.Utilities.IsItNull(firstName)
        row.LastName = Common.Utilities.IsItNull(lastName)
        row.Email = Common.Utilities.IsItNull(email)
        row.ProcessType = processType
        row.Flag = "I"
        ds.EBTNotification.Rows.Add(row)
        ds.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Max over the table plus one, e.g. IDs 3 and 7 give 8; an empty table gives 1.
    ''' </summary>
    Public Function GetNextNotificationID() As Integer
        Dim nextId As Integer
        If ds.EBTNotification.Rows.Count > 0 Then
            nextId = CType(ds.EBTNotification.Compute("Max(NotificationID)", ""), Integer) + 1
        Else
            nextId = 1
        End If
        Return nextId
    End Function

    ''' <summary>
    ''' A filter of only spaces is ignored because it is trimmed before the length check; sort is
    ''' also checked for Nothing, whereas a Nothing filter throws on Trim.
    ''' </summary>
    Function Notification(Optional ByVal filter As String = "", _
                          Optional ByVal sort As String = "") As DataView
        Dim dv As DataView = ds.EBTNotification.DefaultView
        If filter.Trim.Length > 0 Then
            dv.RowFilter = filter
        End If
        If sort IsNot Nothing AndAlso sort.Trim.Length > 0 Then
            dv.Sort = sort
        End If
        Return dv
    End Function



    ''' <summary>
    ''' Flag decides the action for each row: "I" inserts, "U" loads and overwrites, "D" loads and
    ''' deletes; afterwards each handled row is reset to " " and kept in the dataset, including
    ''' deleted ones.
    ''' </summary>
    Public Sub SaveEBTNotification()
        Try
            mUserID = DBHelper.User

            If mUserID.Trim.Length = 0 Then
                mUserID = "BATCHUSER"

            End If


            For Each row As dsEBTNotification.EBTNotificationRow In ds.EBTNotification.Rows
                ' A fresh object for each row keeps values from one row from carrying into the
                ' next row's save.
                Dim notificationObj As New Common.EbtNotification
                If row.Flag = "I" Then
                    ' The database ID is computed as its current highest NOTIFICATIONID plus one;
                    ' the row's own NotificationID is not updated to match it.
                    notificationObj.NOTIFICATIONID = CType(DBHelper.ExecuteScalar("Select isnull(Max(NOTIFICATIONID), 0) + 1 From dbo.EBTNOTIFICATION"), Integer)
                    notificationObj.FIRSTNAME = row.FirstName
                    notificationObj.LASTNAME = row.LastName
                    notificationObj.EMAIL = row.Email
                    notificationObj.ProcessType = row.ProcessType
                    notificationObj.CREATEUSERID = mUserID
                    notificationObj.CreateDate = Now
                    notificationObj.MODIFYUSERID = mUserID
                    notificationObj.ModifyDate = Now
                    DBHelper.Save(notificationObj)
                    row.Flag = " "

                ElseIf row.Flag = "U" Then
                    notificationObj.NOTIFICATIONID = row.NotificationID
                    ' Loading first keeps stored columns that are not copied from the row, such as
                    ' the create user and create time.
                    DBHelper.Load(notificationObj)
                    notificationObj.FIRSTNAME = row.FirstName
                    notificationObj.LASTNAME = row.LastName
                    notificationObj.EMAIL = row.Email
                    notificationObj.ProcessType = row.ProcessType
                    notificationObj.MODIFYUSERID = mUserID
                    notificationObj.ModifyDate = Now
                    DBHelper.Save(notificationObj)
                    row.Flag = " "

                ElseIf row.Flag = "D" Then
                    notificationObj.NOTIFICATIONID = row.NotificationID
                    DBHelper.Load(notificationObj)
                    ' The delete is issued only when the loaded record has a non-empty FIRSTNAME;
                    ' otherwise the row just has its flag cleared.
                    If notificationObj.FIRSTNAME.Length <> 0 Then
                        DBHelper.Delete(notificationObj)
                    End If
                    row.Flag = " "
                End If

            Next

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region "Private Methods"


#End Region

End Class

''' <summary>
''' Builds the WHERE clause for redemption queries from the report's filter choices.
''' </summary>
Public Class EBTRedemption
    Inherits WIC.Common.BusinessManagerBase

#Region " Private Variables "

    ''' <summary>
    ''' Set only by the constructor that takes a typed dataset; the parameterless constructor leaves
    ''' it Nothing.
    ''' </summary>
    Private mVendorDataSet As dsEBTRedemption
    ''' <summary>
    ''' Created by the parameterless constructor with one empty table; the other constructor leaves
    ''' it Nothing.
    ''' </summary>
    Private mRedemptionDataSet As DataSet

#End Region

#Region " Public Properties "

    Public Property VendorDataSet() As dsEBTRedemption
        Get
            Return mVendorDataSet
        End Get
        Set(ByVal Value As dsEBTRedemption)
            mVendorDataSet = Value
        End Set
    End Property

    Public Property RedemptionDataSet() As DataSet
        Get
            Return mRedemptionDataSet
        End Get
        Set(ByVal Value As DataSet)
            mRedemptionDataSet = Value
        End Set
    End Property

#End Region

#Region " Construction "

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Takes the EBT Redemption
    ''' </summary>
    ''' <param name="ebtRedemptionDataSet"></param>
    ''' --------------------------------------------------------------------------------
    Public Sub New(ByVal ebtRedemptionDataSet As dsEBTRedemption)
        ' MyBase.new runs the base class setup before the dataset reference is stored.
        MyBase.new()

        mVendorDataSet = ebtRedemptionDataSet
    End Sub

    Public Sub New()
        MyBase.new()
        ' The new DataSet gets a single unnamed, column-less table for a caller to fill.
        mRedemptionDataSet = New DataSet
        mRedemptionDataSet.Tables.Add(New DataTable)
    End Sub

#End Region

#Region " Private Methods "

#Region " Sql Function Overloads "
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Creates a Sql Where clause statement.
    ''' </summary>
    ''' <returns>String - A Sql Where clause.</returns>
    ''' <param name="startDate">An Start Date.</param>
    ''' <param name="endDate">An End Date.</param>
    ''' --------------------------------------------------------------------------------
    Private Function SqlWhere(ByVal startDate As Date, ByVal endDate As Date, _
        ByVal complianceBuys As Common.Utilities.PurchaseType, ByVal vendorID As String, _
        ByVal cardNumber As String, ByVal upcCode As String, _
        ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal participationMonth As String) As String

        ' The text refers to the aliases RED, CFI and FIS and to the columns BusinessDay and
        ' CARDNUMBER, so the query it is appended to must define them. Dates go in through
        ' ToShortDateString, i.e. in the current culture's short format, and BETWEEN includes both
        ' ends.
        Dim whereClause As String
        whereClause = _
            "  WHERE BusinessDay IS NOT NULL AND BusinessDay BETWEEN '" & _
                startDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & "'" & vbNewLine

        'Add compliance buy criteria
        Select Case complianceBuys
            ' Only these two purchase types add a condition; any other value leaves compliance
            ' buys unfiltered.
            Case Common.Utilities.PurchaseType.NoComplianceBuys 'No compliance buys
                whereClause += " AND CFI.FOODINSTRUMENTID IS NULL "

            Case Common.Utilities.PurchaseType.ComplianceBuysOnly 'Compliance buys only
                whereClause += " AND CFI.FOODINSTRUMENTID IS NOT NULL "

        End Select

        ' "0" means all vendors. Other IDs are left-padded with zeros to seven characters, e.g.
        ' "1234" becomes "0001234"; longer IDs are used unchanged.
        If vendorID <> "0" Then
            whereClause += "  AND RED.VENDORID = '" & vendorID.PadLeft(7, "0"c).Replace("'", "''") & "'" & vbNewLine
        End If

        ' "--" and "---" stand for no category and no subcategory choice, so they add no
        ' condition, just as an empty value does.
        If Not String.IsNullOrEmpty(strFoodCategoryCd) AndAlso Not strFoodCategoryCd.Equals("--") Then
            whereClause += " AND RED.FOODCATEGORYCD = '" & strFoodCategoryCd.Replace("'", "''") & "'" & vbNewLine
        End If

        If Not String.IsNullOrEmpty(strFoodSubCategoryCd) AndAlso Not strFoodSubCategoryCd.Equals("---") Then
            whereClause += " AND RED.FOODSUBCATEGORYCD = '" & strFoodSubCategoryCd.Replace("'", "''") & "'" & vbNewLine
        End If

        ' The participation month is compared as an exact string against FIS.PARTICIPATIONDATE.
        If Not String.IsNullOrEmpty(participationMonth) Then
            whereClause += " AND FIS.PARTICIPATIONDATE = '" & participationMonth.Replace("'", "''") & "'" & vbNewLine
        End If

        'Add card number if present
        whereClause += SqlLike("CARDNUMBER", cardNumber)
        ' The card number and the UPC code are both prefix matches built by SqlLike, and each adds
        ' nothing when its value is empty.
        whereClause += SqlLike("RED.UPCCD", upcCode)

        Return whereClause
    End Function

    ''' <summary>
    ''' Builds a prefix LIKE condition that also matches the value without its leading zeros, e.g.
    ''' "00123" gives (field LIKE '00123%' OR field LIKE '123%'), while "000" gives only field LIKE
    ''' '000%'.
    ''' </summary>
    Private Function SqlLike(ByVal fieldString As String, ByVal compareString As String) As String

        ' VB string equality treats Nothing as equal to String.Empty, so a Nothing argument also
        ' adds no condition.
        If compareString = String.Empty Then Return String.Empty

        Dim strWhere As String
        strWhere = fieldString & " LIKE '" & compareString.Replace("'", "''") & "%'"

        If compareString.StartsWith("0") Then
            ' Removing every leading '0' gives the second pattern; a value made only of zeros
            ' leaves nothing, and the single pattern is kept.
            Dim trimmedCompare As String = compareString.TrimStart(CType("0", Char))

            If trimmedCompare = String.Empty Then
                strWhere = "  AND " & strWhere
            Else
                strWhere = "  AND (" & strWhere & " OR " & fieldString & " LIKE '" & trimmedCompare.Replace("'", "''") & "%')"
            End If
        Else
            strWhere = "  AND " & strWhere
        End If

        strWhere += vbNewLine
        Return strWhere
    End Function

#End Region


#End Region

End Class
''' <summary>
''' A mapped business object for one educational buy; InitObject attaches the column mappings from
''' Mapping.EducationalBuyMapping and resets every field, so a new instance starts with zero IDs,
''' empty strings and default dates.
''' </summary>
<Serializable()>
Public Class EducationalBuy
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Class Members "
    Private mEducationalBuyID As Integer
    Private mVendorId As String
    Private mEducationalBuyDate As Date
    Private mFoodInstrumentID As Integer
    Private mStaffID As String
    Private mCashier As String
    Private mNoteText As String
    Private mCreateDate As Date
    Private mCreateUserId As String
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Public Properties "

    Public Property EducationalBuyID As Integer
        Get
            Return mEducationalBuyID
        End Get
        Set(ByVal Value As Integer)
            mEducationalBuyID = Value
        End Set
    End Property
    Public Property VendorId As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property
    Public Property EducationalBuyDate As Date
        Get
            Return mEducationalBuyDate
        End Get
        Set(ByVal Value As Date)
            mEducationalBuyDate = Value
        End Set
    End Property
    Public Property FoodInstrumentID As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentID = Value
        End Set
    End Property
    Public Property StaffID As String
        Get
            Return mStaffID
        End Get
        Set(ByVal Value As String)
            mStaffID = Value
        End Set
    End Property
    Public Property Cashier As String
        Get
            Return mCashier
        End Get
        Set(ByVal Value As String)
            mCashier = Value
        End Set
    End Property
    Public Property NoteText As String
        Get
            Return mNoteText
        End Get
        Set(ByVal Value As String)
            mNoteText = Value
        End Set
    End Property
    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region


#Region " Construction "
    Public Sub New()
        MyBase.new()
        InitObject()
    End Sub
    Protected Overrides Sub InitObject()
        ' The mappings must be set before FieldValues.Load is called, because Load takes them as
        ' its argument.
        FieldMappings = Mapping.EducationalBuyMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mEducationalBuyID = 0
        mVendorId = ""
        ' Nothing for a Date field gives Date's default value, not a null.
        mEducationalBuyDate = Nothing
        mFoodInstrumentID = 0
        mStaffID = ""
        mCashier = ""
        mNoteText = ""
        mCreateDate = Nothing
        mCreateUserId = ""
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub
#End Region

    Public Overrides Sub Verify()
    End Sub
End Class

Namespace Mapping
    ''' <summary>
    ''' Each entry pairs a property of EducationalBuy with a column of the EducationalBuy table,
    ''' with a type and a length; only EducationalBuyID is marked as the key, and the audit columns
    ''' carry their own field-type markers (Insert, Select, Update, Computed).
    ''' </summary>
    Public Class EducationalBuyMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim MyMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With MyMappings
                .TableName = "EducationalBuy"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EducationalBuyID", "EducationalBuyID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VendorID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Character, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EducationalBuyDate", "EducationalBuyDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateText, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentID", "FoodInstrumentID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StaffID", "StaffID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Character, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Cashier", "Cashier", False, "String", DRALENIA.BPDS.DataAccess.DataType.Character, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NoteText", "NoteText", False, "String", DRALENIA.BPDS.DataAccess.DataType.Character, 4000))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Character, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Insert))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateText, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Select))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Character, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Update))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateText, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Computed))
            End With
            Return MyMappings
        End Function
    End Class
End Namespace
''' <summary>
''' A typed indexer over the base collection; Shadows hides the base Item, and reading an element
''' that is not an EducationalBuy throws InvalidCastException.
''' </summary>
Public Class EducationalBuys
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As EducationalBuy
        Get
            Return CType(MyBase.Item(index), EducationalBuy)
        End Get
        Set(ByVal Value As EducationalBuy)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
''' <summary>
''' A display row for a log that lists vendor events with their follow-up activities and child
''' items, including sanction point totals and an indent depth; unlike EducationalBuy, its
''' InitObject sets no field mappings and only resets values.
''' </summary>
<Serializable()>
Public Class EventFALogListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Class Members "

    Private mEventId As Integer
    Private mEventStartDate As Date
    Private mEventSanctionPoints As Integer
    Private mEventDescription As String
    Private mFollowupId As Integer
    Private mFollowupStartDate As Date
    Private mFollowupSanctionPoints As Integer
    Private mFollowupCumulativeSanctionPoints As Integer
    Private mFollowupDescription As String
    Private mEventType As String
    Private mFollowupType As String
    Private mParentFAId As Integer
    Private mChildFAId As Integer
    Private mChildFAStartDate As Date
    Private mChildFASanctionPoints As Integer
    Private mChildFAType As String
    Private mNumberToIndent As Integer

#End Region

#Region " Public Properties "
    Public Property EventId As Integer
        Get
            Return mEventId
        End Get
        Set(ByVal Value As Integer)
            mEventId = Value
        End Set
    End Property
    Public Property EventStartDate As Date
        Get
            Return mEventStartDate
        End Get
        Set(ByVal Value As Date)
            mEventStartDate = Value
        End Set
    End Property
    Public Property EventSanctionPoints As Integer
        Get
            Return mEventSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mEventSanctionPoints = Value
        End Set
    End Property
    Public Property EventDescription As String
        Get
            Return mEventDescription
        End Get
        Set(ByVal Value As String)
            mEventDescription = Value
        End Set
    End Property
    Public Property FollowupId As Integer
        Get
            Return mFollowupId
        End Get
        Set(ByVal Value As Integer)
            mFollowupId = Value
        End Set
    End Property

    Public Property FollowupStartDate As Date
        Get
            Return mFollowupStartDate
        End Get
        Set(ByVal Value As Date)
            mFollowupStartDate = Value
        End Set
    End Property

    Public Property FollowupSanctionPoints As Integer
        Get
            Return mFollowupSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mFollowupSanctionPoints = Value
        End Set
    End Property
    Public Property FollowupCumulativeSanctionPoints As Integer
        Get
            Return mFollowupCumulativeSanctionPoints
        End Get
        Set(ByVal value As Integer)
            mFollowupCumulativeSanctionPoints = value
        End Set
    End Property

    Public Property FollowupDescription As String
        Get
            Return mFollowupDescription
        End Get
        Set(ByVal Value As String)
            mFollowupDescription = Value
        End Set
    End Property

    Public Property EventType As String
        Get
            Return mEventType
        End Get
        Set(ByVal Value As String)
            mEventType = Value
        End Set
    End Property
    Public Property FollowupType As String
        Get
            Return mFollowupType
        End Get
        Set(ByVal Value As String)
            mFollowupType = Value
        End Set
    End Property
    Public Property ParentFAId As Integer
        Get
            Return mParentFAId
        End Get
        Set(ByVal Value As Integer)
            mParentFAId = Value
        End Set
    End Property

    Public Property ChildFAId As Integer
        Get
            Return mChildFAId
        End Get
        Set(ByVal Value As Integer)
            mChildFAId = Value
        End Set
    End Property

    Public Property ChildFAStartDate As Date
        Get
            Return mChildFAStartDate
        End Get
        Set(ByVal Value As Date)
            mChildFAStartDate = Value
        End Set
    End Property

    Public Property ChildFASanctionPoints As Integer
        Get
            Return mChildFASanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mChildFASanctionPoints = Value
        End Set
    End Property

    Public Property ChildFAType As String
        Get
            Return mChildFAType
        End Get
        Set(ByVal Value As String)
            mChildFAType = Value
        End Set
    End Property
    Public Property NumberToIndent As Integer
        Get
            Return mNumberToIndent
        End Get
        Set(ByVal value As Integer)
            mNumberToIndent = value
        End Set
    End Property

#End Region


#Region " Construction "

    Public Sub New()
        MyBase.new()
        InitObject()
    End Sub

    ''' <summary>
    ''' Called from the constructor, so every new item starts with zero counts and IDs, empty text
    ''' and default dates.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mEventId = 0
        mEventStartDate = Nothing
        mEventSanctionPoints = 0
        mEventDescription = ""
        mFollowupId = 0
        mFollowupStartDate = Nothing
        mFollowupSanctionPoints = 0
        mFollowupCumulativeSanctionPoints = 0
        mFollowupDescription = ""
        mEventType = String.Empty
        mFollowupType = String.Empty
        mParentFAId = 0
        mChildFAId = 0
        mChildFAStartDate = Nothing
        mChildFASanctionPoints = 0
        mChildFAType = String.Empty
        mNumberToIndent = 0
    End Sub

#End Region

    Public Overrides Sub Verify()
    End Sub

End Class
''' <summary>
''' Same typed-indexer pattern as EducationalBuys, for EventFALogListItem elements.
''' </summary>
Public Class EventFALogListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As EventFALogListItem
        Get
            Return CType(MyBase.Item(index), EventFALogListItem)
        End Get
        Set(ByVal Value As EventFALogListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
''' <summary>
''' Pairs a VendorEvent with a FollowupActivity so that both can be passed around together.
''' </summary>
Public Class EventFollowupObj

    Private mVendorEvent As VendorEvent
    Private mFollowupActivity As FollowupActivity

#Region "Constructors"
    ''' <summary>
    ''' Both parts are created up front, so neither property returns Nothing unless a caller assigns
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        mVendorEvent = New VendorEvent
        mFollowupActivity = New FollowupActivity
    End Sub
#End Region

    Public Property VendorEvent As VendorEvent
        Get
            Return mVendorEvent
        End Get
        Set(ByVal value As VendorEvent)
            mVendorEvent = value
        End Set
    End Property

    Public Property FollowupActivity As FollowupActivity
        Get
            Return mFollowupActivity
        End Get
        Set(ByVal value As FollowupActivity)
            mFollowupActivity = value
        End Set
    End Property
End Class
