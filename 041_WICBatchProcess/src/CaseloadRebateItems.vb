' Recomputes monthly counts of issued and redeemed rebate food instruments for each participant
' and base food category, and stores them in CaseLoadCountRebateItems. StartProcess reads the
' latest close month from process control, gets a process number, and calls BuildSQL for that
' month and the two months after it. BuildSQL assembles a grouped query and hands it to
' ProcessData, which runs it and inserts or updates one table row per result row, in batched
' transactions. Every row written is stamped with the run's process number, and DeleteInvalidData
' uses that number to remove rows from the close month onward that this run did not write.
Imports WIC.Common.Utilities
Imports WIC.Utilities
Imports System.Data.SqlClient
Imports WIC.LocalCache
Imports System.Transactions

Public Class CaseloadRebateItems
    Inherits EOMReportingBase

    ''' <summary>
    ''' Process number for the current run, set once in StartProcess; it is stamped on every row
    ''' written and drives the UPDATE accumulation and the final delete.
    ''' </summary>
    Private mlProcessNbr As Long


#Region "New Remap Code"
    ''' <summary>
    ''' Builds the SQL stmt 
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub BuildSQL(ByVal workStartCYMD As String, ByVal workEndCYMD As String)
        Dim sqlText As String = String.Empty
        Dim groupBy As String
        Dim whereStmt As String = String.Empty
        Dim selectStmt As String
        Dim fromStmt As String

        Try
            '------------------------------------
            'Build the SELECT portion of the SQL
            '------------------------------------
            selectStmt = " FIS.StateWICID, RAGS.BaseFoodCategoryID, "
            ' Every branch of this CASE yields 1, so this counts one per joined instrument row.
            selectStmt = selectStmt & " SUM(CASE FI.SerialNo WHEN FI.SerialNo THEN 1 ELSE 1 END) AS CountFIIssuedRebate, "
            ' Counts a row as redeemed only when PaidAmt is neither null nor zero.
            selectStmt = selectStmt & " SUM(CASE ISNULL(FI.PaidAmt,0) WHEN 0 THEN 0 ELSE 1 END) As CountFIRedeemedRebate, "
            ' Tells ProcessData whether a table row already exists for this participant, category
            ' and month; CLR.StateWICID is in the GROUP BY so it can appear here.
            selectStmt = selectStmt & " CASE WHEN CLR.StateWICID IS NULL THEN 'N' ELSE 'Y' END AS UpdateInd "

            '--------------------------------------------------------------------------------
            'Build the FROM portion of the SQL.
            '--------------------------------------------------------------------------------
            ' The 2 tables FROM and JOIN sql phrases are combined to enhance performance.  The
            ' SQL Server 2005 Execution plan results in Index Scans, while combining the
            ' 2 tables has the SQL Server 2005 Execution plan generating Index Seeks which is more
            ' suitable for a table with a large number of records.
            fromStmt = " (SELECT "
            ' The derived table RAGS has one row per serial number, participant, base food
            ' category and agreement date window, linking instruments to rebate agreements through
            ' their distribution items.
            fromStmt = fromStmt & " FI.SerialNo, FIS.StateWICID, RA.BaseFoodCategoryID, RA.EffectiveDT, RA.ExpirationDT  "
            fromStmt = fromStmt & " FROM "

            fromStmt = fromStmt & Qualifier & " RebateAgreement RA, "
            fromStmt = fromStmt & Qualifier & " RebateAgreementItemRX RAI, "
            fromStmt = fromStmt & Qualifier & " FoodInstrumentItem FIC, "
            fromStmt = fromStmt & Qualifier & " FoodInstrument FI, "
            fromStmt = fromStmt & Qualifier & " FoodInstrumentSet FIS "

            fromStmt = fromStmt & " WHERE RA.AgreementID = RAI.AgreementID AND  "
            fromStmt = fromStmt & " RAI.DistributionItemID = FIC.DistributionItemID AND "
            fromStmt = fromStmt & " FIC.FoodInstrumentID = FI.FoodInstrumentID AND "
            fromStmt = fromStmt & " FI.FoodInstrumentSetId=FIS.FoodInstrumentSetId "

            fromStmt = fromStmt & " GROUP BY FI.SerialNo, FIS.StateWICID, RA.BaseFoodCategoryID,  RA.EffectiveDT, RA.ExpirationDT) AS RAGS "

            ' Joins back to the instrument and its set by serial number so the outer WHERE can
            ' filter on the set's issue and participation dates.
            fromStmt = fromStmt & " JOIN " & Qualifier & "FoodInstrument FI ON FI.SerialNo = RAGS.SerialNo "
            fromStmt = fromStmt & " JOIN " & Qualifier & "FoodInstrumentSet FIS ON FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID "

            fromStmt = fromStmt & " LEFT OUTER JOIN " & Qualifier & "CaseLoadCountRebateItems CLR ON RAGS.StateWICID = CLR.StateWICID AND RAGS.BaseFoodCategoryID = CLR.BaseFoodCategoryID "
            ' Month key is the year followed by a two-digit month, so month 7 of year Y gives
            ' 'Y07' and months 1 to 9 keep the same width as 10 to 12.
            fromStmt = fromStmt & " AND '" & Year(CDate(workStartCYMD)) & Month(CDate(workStartCYMD)).ToString.PadLeft(2, "0"c) & "' = CLR.ParticipationCYM AND "
            ' Program code '0' matches the value ProcessData writes, so the join finds rows this
            ' process created.
            fromStmt = fromStmt & " '0' = CLR.ProgramCode "


            '--------------------------------------------------------------------------------
            ' WHERE 
            '--------------------------------------------------------------------------------
            whereStmt = whereStmt & " FIS.IssuedDate >= RAGS.EffectiveDT AND "
            whereStmt = whereStmt & " FIS.IssuedDate <= RAGS.ExpirationDT AND "
            ' Restricts the counts to the single participation month being processed.
            whereStmt = whereStmt & " FIS.ParticipationDate = '" & Common.Utilities.GetYearMonth(Convert.ToDateTime(workStartCYMD)) & "' AND "
            whereStmt = whereStmt & " FIS.ComplianceBuy = 'N' AND "
            whereStmt = whereStmt & " FIS.StateWICID IS NOT NULL AND "
            whereStmt = whereStmt & " FIS.WICStatus IS NOT NULL  "

            '--------------------------------------------------------------------------------
            ' GROUP BY
            '--------------------------------------------------------------------------------
            groupBy = " FIS.StateWICID, RAGS.BaseFoodCategoryID, CLR.StateWICID "
            '--------------------------------------------------------------------------------
            ' Now we build the complete SQL statement
            '--------------------------------------------------------------------------------
            sqlText = "SELECT " & selectStmt & "FROM " & fromStmt & "WHERE " & whereStmt & "GROUP BY " & groupBy
            ProcessData(sqlText, workStartCYMD)
        Catch ex As Exception
            Rethrow(ex)
        End Try
    End Sub

    Private Sub ProcessData(ByVal sqlText As String, ByVal workStartCYMD As String)
        Dim ds As New DataSet
        Dim intExecutionTimeOut As Integer = Integer.MinValue
        Dim ictr As Long

        Try
            ' Saves the current timeout so the Finally block can put it back; Integer.MinValue
            ' marks that nothing was saved.
            intExecutionTimeOut = DBHelper.ExecutionTimeOut
            DBHelper.ExecutionTimeOut = 1800

            ' The query runs before any transaction is opened, and its rows are then read from the
            ' in-memory DataSet.
            ds = DBHelper.ExecuteDataSet(sqlText)

            DBHelper.BeginTrans()

            For Each drv As DataRowView In ds.Tables(0).DefaultView

                'look for update row
                If drv("UpdateInd") = "Y" Then
                    'Perform the update.
                    sqlText = "UPDATE " & Qualifier & "CASELOADCOUNTREBATEITEMS " & vbNewLine
                    sqlText &= "SET " & vbNewLine
                    ' If the row already carries this run's process number, the new count is added
                    ' to it; otherwise the old count from an earlier run is replaced.
                    sqlText &= "RebateIssuedCount = CASE ProcessNbr WHEN " & mlProcessNbr & " THEN RebateIssuedCount + " & IsItNull(drv("CountFIIssuedRebate"), Common.SQLDBTypeEnum.vbint) & " ELSE " & IsItNull(drv("CountFIIssuedRebate"), Common.SQLDBTypeEnum.vbint) & " END" & vbNewLine
                    sqlText &= ", RebateRedeemedCount = CASE ProcessNbr WHEN " & mlProcessNbr & " THEN RebateRedeemedCount + " & IsItNull(drv("CountFIRedeemedRebate"), Common.SQLDBTypeEnum.vbint) & " ELSE " & IsItNull(drv("CountFIRedeemedRebate"), Common.SQLDBTypeEnum.vbint) & " END" & vbNewLine
                    sqlText &= ", ProcessNbr = " & mlProcessNbr & vbNewLine
                    sqlText &= ", MODIFYUSERID = " & SQLFormat(mUserId) & vbNewLine
                    sqlText &= ", MODIFYDTTM = " & SQLFormat(Format(Date.Now.Date, DateFormat)) & vbNewLine
                    sqlText &= " WHERE " & vbNewLine
                    ' The month key is written as a number here, while the join in BuildSQL
                    ' compares it as a string.
                    sqlText &= "ParticipationCYM = " & CLng(Year(CDate(workStartCYMD)) & Month(CDate(workStartCYMD)).ToString.PadLeft(2, "0"c)) & " AND " & vbNewLine
                    sqlText &= "StateWICID = " & SQLFormat(CStr(drv(FOODINSTRUMENT_STATEWICID))) & " AND " & vbNewLine
                    sqlText &= "ProgramCode = '0' AND " & vbNewLine
                    sqlText &= "BaseFoodCategoryID = " & SQLFormat(CStr(drv("BaseFoodCategoryID")))
                Else
                    sqlText = "INSERT INTO " & Qualifier & "CASELOADCOUNTREBATEITEMS " & vbNewLine
                    sqlText &= "(ParticipationCYM, statewicid, programcode, basefoodcategoryid, ProcessNbr, rebateissuedcount," & vbNewLine
                    sqlText &= "rebateredeemedcount, " & " createuserid, createdttm)" & vbNewLine
                    sqlText &= " VALUES (" & vbNewLine
                    sqlText &= CLng(Year(CDate(workStartCYMD)) & Month(CDate(workStartCYMD)).ToString.PadLeft(2, "0"c)) & vbNewLine
                    sqlText &= ", " & SQLFormat(IsItNull(drv(FOODINSTRUMENT_STATEWICID))) & vbNewLine
                    sqlText &= ", " & SQLFormat(IsItNull("0")) & vbNewLine
                    sqlText &= ", " & SQLFormat(IsItNull(drv("BaseFoodCategoryID"))) & vbNewLine
                    sqlText &= ", " & mlProcessNbr & vbNewLine
                    sqlText &= ", " & IsItNull(drv("CountFIIssuedRebate"), Common.SQLDBTypeEnum.vbint) & vbNewLine
                    sqlText &= ", " & IsItNull(drv("CountFIRedeemedRebate"), Common.SQLDBTypeEnum.vbint) & vbNewLine
                    sqlText &= ", " & SQLFormat(mUserId) & ", " & "GetDate()" & vbNewLine
                    sqlText &= ")"
                End If

                DBHelper.ExecuteNonQuery(sqlText)

                ictr += 1
                ' Once 1000 or more statements have run, the open transaction is committed and a
                ' new one begun.
                If ictr >= 1000 Then
                    DBHelper.CommitTrans()
                    DBHelper.BeginTrans()
                End If

            Next

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Only the uncommitted batch is rolled back; batches committed earlier stay in the
            ' table.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Rethrow(ex)
        Finally
            ' The connection is closed only when no transaction is still open on it.
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Restores the saved timeout only if it was read before the failure.
            If intExecutionTimeOut > Integer.MinValue Then
                DBHelper.ExecutionTimeOut = intExecutionTimeOut
            End If

            ds = Nothing
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Begins the close processing.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub StartProcess()
        Dim closeOutYYYYMM As Long
        Dim workStartCYMD As String
        Dim workEndCYMD As String

        Dim pc As New ProcessControl
        Dim SysMgr As SystemManager

        Try
            mlProcessNbr = GetProcessNbr()

            SysMgr = New SystemManager

            'Get the latest close out year and month from the Process Control table to be used in the count update
            pc = SysMgr.GetProcessControlInformation
            SysMgr = Nothing
            ' Start date is the first day of the close month, taken from the close month end date.
            workStartCYMD = Convert.ToDateTime(Month(pc.CloseMonthEndDate) & "/01/" & Year(pc.CloseMonthEndDate)).ToString(DateFormat)

            ' Month key of the close month, built as year times 100 plus month; DeleteInvalidData
            ' uses it as the lower bound.
            closeOutYYYYMM = CLng(Year(CDate(workStartCYMD)) & Month(CDate(workStartCYMD)).ToString.PadLeft(2, "0"c))
            ' Last day is the first of the next month minus one day; DateSerial turns month 13
            ' into January of the next year.
            workEndCYMD = DateSerial(Year(CDate(workStartCYMD)), Month(CDate(workStartCYMD)) + 1, 1).AddDays(-1).ToString(DateFormat)
            pc = Nothing
            ' Runs three consecutive months: a close month 11 of year Y processes months 11 and 12
            ' of Y, then month 1 of Y+1.
            For count As Integer = 1 To 3  'count = 1 Then WorkDate = last month close,  count = 2 then WorkDate = 2 month close 
                BuildSQL(workStartCYMD, workEndCYMD)
                ' Leaves the loop before advancing, so the dates are moved forward only between
                ' months.
                If count = 3 Then Exit For
                workStartCYMD = Format(DateAdd("m", 1, workStartCYMD), DateFormat)
                workEndCYMD = DateSerial(Year(CDate(workStartCYMD)), Month(CDate(workStartCYMD)) + 1, 1).AddDays(-1).ToString(DateFormat)
            Next

            ' Runs only after all three months are written, so every row written by this run
            ' already carries the current process number.
            DeleteInvalidData(closeOutYYYYMM)
        Catch ex As Exception
            Rethrow(ex)
        End Try
    End Sub

    Private Sub DeleteInvalidData(ByVal closeOutYYYYMM As Long)
        Try
            Dim sql As String
            sql = "DELETE FROM " & Qualifier & "CASELOADCOUNTREBATEITEMS "
            sql &= " WHERE "
            sql &= "ParticipationCYM >= " & closeOutYYYYMM & " AND "
            ' Removes rows from the close month onward that this run did not write, such as keys
            ' the query no longer returns; this runs outside ProcessData's transactions.
            sql &= "ProcessNbr <> " & mlProcessNbr

            DBHelper.ExecuteNonQuery(sql)

        Catch ex As Exception
            Rethrow(ex)
        Finally
            ' As in ProcessData, the connection is closed only when no transaction is open.
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Sub

End Class
