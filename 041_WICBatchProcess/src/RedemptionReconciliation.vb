' Builds monthly food-instrument redemption totals and keeps them in the RedemptionReconciliation
' table. StartProcess reads the process-control dates and stages grouped redemptions from the
' close month through the current month end into a temporary table. It then runs two passes over
' that table: per-agency rows, then statewide rows under AgencyID '00'. Each pass first inserts
' keys that are not yet in RedemptionReconciliation and then refreshes existing rows whose totals
' changed. Each database step runs in its own transaction, so earlier steps stay committed if a
' later one fails. The temporary table is dropped at the end or after any error.
Imports System.Text

Public Class RedemptionReconciliation
Inherits EOMReportingBase

    Const msDEFAULT_AGENCYID As String = "'00'"
    Const msDEFAULT_WICSTATUS As String = "'*'"

    ''' <summary>
    ''' Entry point. The temporary table must be filled by InsertTempRecords before either summary
    ''' pass reads it. Both passes read the same staged rows.
    ''' </summary>
    Public Sub StartProcess()

        'date variable
        Dim sCloseOutBeginDate As String
        Dim sCurrentEndDate As String
        'integer variable
		Dim Summary As Integer
		Dim tempTableName As String = String.Empty


        ' This instance is replaced at once by the one GetProcessControlInformation returns.
        Dim moProcessControl As New Utilities.ProcessControl
        Try

            Dim systemManager As New Utilities.SystemManager
            moProcessControl = systemManager.GetProcessControlInformation()
            systemManager = Nothing

            ' The window opens on the first day of the close month. For example, a
            ' CloseMonthEndDate in March gives "03/01/" followed by the four-digit year. The month
            ' is padded to two digits so the string keeps the mm/dd/yyyy shape.
            sCloseOutBeginDate = CStr(Month(moProcessControl.CloseMonthEndDate)).PadLeft(2, "0"c) & "/01/" & Year(moProcessControl.CloseMonthEndDate).ToString
            ' The window closes on the current month-end date, formatted with the inherited
            ' DateFormat. InsertTempRecords puts both strings straight into a BETWEEN clause.
            sCurrentEndDate = moProcessControl.CurrentMonthEndDate.ToString(DateFormat)


            moProcessControl = Nothing
            'PULL OUT EACH LOCAL AGENCY'S REDEMPTION FOR PARTICIPANTS BASED ON CURRENT MONTH END DATE
            tempTableName = GetTempTableName()

			' When no table name is returned, staging and both summary passes are skipped.
			If tempTableName <> "" Then
				'create a temp table
				Call InsertTempRecords(sCloseOutBeginDate, sCurrentEndDate, tempTableName)
				' Summary 1 writes one row per agency, status, program and month. Summary 2 writes
				' the same totals summed across all agencies under AgencyID '00'. Within a pass,
				' the insert runs before the update. Rows inserted in that pass already hold the
				' staged totals, so the update's "values differ" test leaves them alone.
				For Summary = 1 To 2
					'by agency and wic status
					Call InsertRedempRecords(tempTableName, Summary)
					Call UpdateRedempRecords(tempTableName, Summary)
				Next
			End If

			' The table is dropped on the normal path as well, because SELECT INTO in
			' InsertTempRecords needs a name that does not yet exist.
			DBHelper.ExecuteNonQuery("Drop table " + Qualifier + tempTableName)

		Catch ex As Exception
			'Make sure that the temp table was dropped
			Try
				' A failure while dropping is swallowed here so that the original exception is the
				' one rethrown below.
				DBHelper.ExecuteNonQuery("Drop table " + Qualifier + tempTableName)
			Catch
			End Try
			WIC.Common.Utilities.Rethrow(ex)
		Finally

			'Make sure the connection is closed.
			If DBHelper.inTransaction = False And DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If

		End Try

	End Sub


#Region " DATABASE PROCEDURES "
    ''' <summary>
    ''' Creates and fills TempTable in one SELECT ... INTO statement and commits it. Each row holds
    ''' one month, agency, WIC status and program code, with the paid amount summed, the instruments
    ''' counted and the distinct participants counted.
    ''' </summary>
    Private Sub InsertTempRecords(ByVal CloseOutBeginDate As String, ByVal CurrentEndDate As String, ByVal TempTable As String)
        Dim sbSQL As New StringBuilder

        Try
            DBHelper.BeginTrans()

            sbSQL.Append("SELECT" & ControlChars.NewLine)
            ' SQL Server reads this text as an ordinary block comment, so it does not change the
            ' query.
            sbSQL.Append("/*+ RULE */" & ControlChars.NewLine)
            ' Style 120 starts with yyyy, so varchar(4) keeps the year. Style 101 starts with mm,
            ' so varchar(2) keeps the month. A paid date in March therefore yields the year
            ' followed by "03", a six-character year-month key.
            sbSQL.Append("CONVERT(varchar(4), FI.PAIDDATE, 120) + convert(varchar(2), FI.PAIDDATE, 101) AS RedemptionCYM," & ControlChars.NewLine)
            sbSQL.Append("FIS.AgencyID," & ControlChars.NewLine)
            ' A null status is mapped to '*' so that those rows group together. It also lets the
            ' later equality joins on WICStatus match them, since NULL = NULL never matches.
            sbSQL.Append("ISNULL(FIS.WICStatus,'*') AS WICStatus," & ControlChars.NewLine)
            sbSQL.Append("FI.ProgramCode," & ControlChars.NewLine)
            sbSQL.Append("SUM(FI.PaidAmt) AS SumFiRedeemed," & ControlChars.NewLine)
            sbSQL.Append("COUNT(*) AS CountFiRedeemed," & ControlChars.NewLine)
            ' Participants are counted once per group. When Summary 2 adds these counts across
            ' agencies, a participant who redeemed in two agencies in the same month is counted
            ' twice.
            sbSQL.Append("COUNT(DISTINCT FIS.StateWICID) AS CountParticipants" & ControlChars.NewLine)
            sbSQL.Append(" INTO " & Qualifier & TempTable & " ")
            sbSQL.Append("FROM" & ControlChars.NewLine)
            sbSQL.Append(Qualifier & "FoodInstrument FI, ")
            sbSQL.Append(Qualifier & "FoodInstrumentSet FIS" & ControlChars.NewLine)
            sbSQL.Append("WHERE" & ControlChars.NewLine)
            ' Only instruments with program code '0' are staged.
            sbSQL.Append("FI.PROGRAMCODE = '0'" & ControlChars.NewLine)
            sbSQL.Append("AND FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID" & ControlChars.NewLine)
            ' Instrument sets without an agency are left out, so every staged row has an agency to
            ' match on.
            sbSQL.Append("AND FIS.AgencyID IS NOT NULL" & ControlChars.NewLine)
            sbSQL.Append("AND FI.PaidDate BETWEEN '" & CloseOutBeginDate & "' AND '" & CurrentEndDate & "'" & ControlChars.NewLine)
            sbSQL.Append("GROUP BY" & ControlChars.NewLine)
            sbSQL.Append("CONVERT(varchar(4), FI.PAIDDATE, 120) + convert(varchar(2), FI.PAIDDATE, 101)," & ControlChars.NewLine)
            sbSQL.Append("FIS.AgencyID," & ControlChars.NewLine)
            sbSQL.Append("ISNULL(FIS.WICStatus,'*')," & ControlChars.NewLine)
            sbSQL.Append("FI.ProgramCode" & ControlChars.NewLine)

            'Create the tempory table
            DBHelper.ExecuteNonQuery(sbSQL.ToString())

            ' The table is committed here, before the summary passes start. Their separate
            ' transactions can then read it.
            DBHelper.CommitTrans()

        Catch ex As Exception
            ' On failure the partial table creation is rolled back and the exception is rethrown
            ' to StartProcess, which drops the table.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally

            'Make sure the connection is closed.
            If DBHelper.inTransaction = False And DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Adds RedemptionReconciliation rows for staged keys that are not yet present. With Summary 1
    ''' each temporary row is copied as it is. With Summary 2 rows are grouped by month, status and
    ''' program, and AgencyID is written as '00'. For example, agencies 01 and 02 with sums 100 and
    ''' 50 for the same key give one '00' row with sum 150. Because of the NOT EXISTS test, running
    ''' again over the same months adds no duplicates.
    ''' </summary>
    Private Sub InsertRedempRecords(ByVal TempTable As String, ByVal Summary As Integer)
        'insert new redemption records

        Dim sbSQL As New StringBuilder

        Try
            DBHelper.BeginTrans()

            sbSQL.Length = 0
            sbSQL.Append("INSERT INTO " & Qualifier & "RedemptionReconciliation" & ControlChars.NewLine)
            sbSQL.Append("(RedemptionCYM, AgencyID, WICStatus," & ControlChars.NewLine)
            sbSQL.Append("ProgramCode, SUMFIRedeemed, CountFIRedeemed," & ControlChars.NewLine)
            sbSQL.Append("CountParticipantsRedeemed, CreateUserID, CreateDTTM)" & ControlChars.NewLine)
            sbSQL.Append("SELECT" & ControlChars.NewLine)
            sbSQL.Append("T.RedemptionCYM," & ControlChars.NewLine)
            ' The same Summary switch selects the agency column here and the key test in the NOT
            ' EXISTS clause below. The two must stay in step.
            If Summary = 1 Then
                sbSQL.Append("T.AgencyID," & ControlChars.NewLine)
            Else
                sbSQL.Append("'00'," & ControlChars.NewLine)
            End If
            sbSQL.Append("T.WICStatus," & ControlChars.NewLine)
            sbSQL.Append("T.ProgramCode," & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append("T.SumFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("T.CountFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("T.CountParticipants," & ControlChars.NewLine)
            Else
                ' With Summary 2 these aggregates depend on the GROUP BY added at the end of the
                ' statement.
                sbSQL.Append("SUM(T.SumFIRedeemed) AS SumFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(T.CountFIRedeemed) AS CountFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(T.CountParticipants) AS CountParticipants," & ControlChars.NewLine)
            End If
            ' Single quotes in the user id are doubled so that the id stays a single SQL string
            ' literal.
            sbSQL.Append("'" & Replace(CStr(mUserId), "'", "''") & "'," & ControlChars.NewLine)
            sbSQL.Append("GetDate()" & ControlChars.NewLine)
            sbSQL.Append("FROM " & Qualifier & TempTable & " T" & ControlChars.NewLine)
            sbSQL.Append("WHERE NOT EXISTS" & ControlChars.NewLine)
            sbSQL.Append("(SELECT RedemptionCYM" & ControlChars.NewLine)
            ' The key checked is month, agency (or '00'), status and program. Changes to these
            ' columns must match the update in UpdateRedempRecords.
            sbSQL.Append(" FROM RedemptionReconciliation R" & ControlChars.NewLine)
            sbSQL.Append(" WHERE t.RedemptionCYM = R.RedemptionCYM" & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append("   AND T.AgencyID = R.AgencyID" & ControlChars.NewLine)
            Else
                sbSQL.Append(" AND '00' = R.AgencyID" & ControlChars.NewLine)
            End If
            sbSQL.Append("   AND T.WICStatus = R.WICStatus" & ControlChars.NewLine)
            sbSQL.Append("   AND T.ProgramCode = R.ProgramCode" & ControlChars.NewLine)
            sbSQL.Append(")" & ControlChars.NewLine)
            ' Agency is not grouped, so all agencies for a month, status and program collapse into
            ' a single statewide row.
            If Summary = 2 Then
                sbSQL.Append("GROUP BY" & ControlChars.NewLine)
                sbSQL.Append("T.RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("T.WICStatus," & ControlChars.NewLine)
                sbSQL.Append("T.ProgramCode" & ControlChars.NewLine)
            End If

            DBHelper.ExecuteNonQuery(sbSQL.ToString())

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally

            'Make sure the connection is closed.
            If DBHelper.inTransaction = False And DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Rewrites the three total columns of existing RedemptionReconciliation rows whose staged
    ''' totals differ, and stamps the modify user and time on them. Each column is set by its own
    ''' correlated subquery. With Summary 2 each subquery runs over the staged rows summed by month,
    ''' status and program. The outer EXISTS repeats the same match and difference test. As a
    ''' result, only rows with at least one changed total are touched, and every subquery finds
    ''' exactly the row that drives it.
    ''' </summary>
    Private Sub UpdateRedempRecords(ByVal TempTable As String, ByVal Summary As Integer)

        Dim sbSQL As New StringBuilder

        Try
            DBHelper.BeginTrans()

            'update existing redemption records
            sbSQL.Length = 0

            sbSQL.Append("UPDATE " & Qualifier & "RedemptionReconciliation" & ControlChars.NewLine)
            sbSQL.Append("SET " & ControlChars.NewLine)
            'only update records with redemption changes
            'reconciled fields are not updated even if data changes
            sbSQL.Append("SUMFIRedeemed= ")
            ' The subquery matches on the full key and also requires a differing total. Rows that
            ' pass the outer EXISTS therefore receive the new staged sum.
            sbSQL.Append("(SELECT" & ControlChars.NewLine)
            sbSQL.Append(" T.SumFIRedeemed " & ControlChars.NewLine)
            sbSQL.Append("FROM " & ControlChars.NewLine)
            ' Summary 1 reads the temporary table directly. Summary 2 reads an inline view that
            ' sums it per month, status and program, to match the '00' rows written by
            ' InsertRedempRecords.
            If Summary = 1 Then
                sbSQL.Append(Qualifier & TempTable & " T" & ControlChars.NewLine)
            Else
                sbSQL.Append("(SELECT" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode," & ControlChars.NewLine)
                sbSQL.Append("SUM(SumFIRedeemed) AS SumFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountFIRedeemed) AS CountFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountParticipants) As CountParticipants" & ControlChars.NewLine)
                sbSQL.Append("FROM " & Qualifier & TempTable & ControlChars.NewLine)
                sbSQL.Append("GROUP BY" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode" & ControlChars.NewLine)
                sbSQL.Append(") T" & ControlChars.NewLine)
            End If
            sbSQL.Append("WHERE t.RedemptionCYM = " & Qualifier & "RedemptionReconciliation.RedemptionCYM" & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append("  AND T.AgencyID = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            Else
                sbSQL.Append("  AND '00' = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            End If
            sbSQL.Append("  AND T.WICStatus = " & Qualifier & "RedemptionReconciliation.WICStatus" & ControlChars.NewLine)
            sbSQL.Append("  AND T.ProgramCode = " & Qualifier & "RedemptionReconciliation.ProgramCode" & ControlChars.NewLine)
            sbSQL.Append("  AND (T.SumFIRedeemed <> " & Qualifier & "RedemptionReconciliation.SumFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("    OR T.CountFIRedeemed <> " & Qualifier & "RedemptionReconciliation.CountFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("    OR T.CountParticipants <> " & Qualifier & "RedemptionReconciliation.CountParticipantsRedeemed)" & ControlChars.NewLine)
            sbSQL.Append(")" & ControlChars.NewLine)
            'counts
            sbSQL.Append(", CountFIRedeemed= " & ControlChars.NewLine)
            sbSQL.Append("(SELECT" & ControlChars.NewLine)
            sbSQL.Append("T.CountFIRedeemed " & ControlChars.NewLine)
            sbSQL.Append("FROM " & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append(Qualifier & TempTable & " T" & ControlChars.NewLine)
            Else
                sbSQL.Append("(SELECT" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode," & ControlChars.NewLine)
                sbSQL.Append("SUM(SumFIRedeemed) AS SumFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountFIRedeemed) AS CountFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountParticipants) As CountParticipants" & ControlChars.NewLine)
                sbSQL.Append("FROM " & Qualifier & TempTable & ControlChars.NewLine)
                sbSQL.Append("GROUP BY" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode" & ControlChars.NewLine)
                sbSQL.Append(") T" & ControlChars.NewLine)
            End If
            sbSQL.Append("WHERE t.RedemptionCYM = " & Qualifier & "RedemptionReconciliation.RedemptionCYM" & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append("  AND T.AgencyID = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            Else
                sbSQL.Append("  AND '00' = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            End If
            sbSQL.Append("  AND T.WICStatus = " & Qualifier & "RedemptionReconciliation.WICStatus" & ControlChars.NewLine)
            sbSQL.Append("  AND T.ProgramCode = " & Qualifier & "RedemptionReconciliation.ProgramCode" & ControlChars.NewLine)
            sbSQL.Append("  AND (T.SumFIRedeemed <> " & Qualifier & "RedemptionReconciliation.SumFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("    OR T.CountFIRedeemed <> " & Qualifier & "RedemptionReconciliation.CountFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("    OR T.CountParticipants <> " & Qualifier & "RedemptionReconciliation.CountParticipantsRedeemed)" & ControlChars.NewLine)
            sbSQL.Append(")" & ControlChars.NewLine)
            'new participants
            sbSQL.Append(",CountParticipantsRedeemed=" & ControlChars.NewLine)
            sbSQL.Append("(SELECT" & ControlChars.NewLine)
            sbSQL.Append("T.CountParticipants" & ControlChars.NewLine)
            sbSQL.Append("FROM " & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append(Qualifier & TempTable & " T" & ControlChars.NewLine)
            Else
                sbSQL.Append("(SELECT" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode," & ControlChars.NewLine)
                sbSQL.Append("SUM(SumFIRedeemed) AS SumFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountFIRedeemed) AS CountFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountParticipants) As CountParticipants" & ControlChars.NewLine)
                sbSQL.Append("FROM " & Qualifier & TempTable & ControlChars.NewLine)
                sbSQL.Append("GROUP BY" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode" & ControlChars.NewLine)
                sbSQL.Append(") T" & ControlChars.NewLine)
            End If
            sbSQL.Append("WHERE t.RedemptionCYM = " & Qualifier & "RedemptionReconciliation.RedemptionCYM" & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append("  AND T.AgencyID = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            Else
                sbSQL.Append("  AND '00' = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            End If
            sbSQL.Append("  AND T.WICStatus = " & Qualifier & "RedemptionReconciliation.WICStatus" & ControlChars.NewLine)
            sbSQL.Append("  AND T.ProgramCode = " & Qualifier & "RedemptionReconciliation.ProgramCode" & ControlChars.NewLine)
            sbSQL.Append("  AND (T.SumFIRedeemed <> " & Qualifier & "RedemptionReconciliation.SumFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("    OR T.CountFIRedeemed <> " & Qualifier & "RedemptionReconciliation.CountFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("    OR T.CountParticipants <> " & Qualifier & "RedemptionReconciliation.CountParticipantsRedeemed)" & ControlChars.NewLine)
            sbSQL.Append(")" & ControlChars.NewLine)
            ' Quotes are doubled as in InsertRedempRecords. Unchanged rows keep their earlier
            ' modify stamp.
            sbSQL.Append(", ModifyUserID='" & Replace(CStr(mUserId), "'", "''") & "'" & ControlChars.NewLine)
            sbSQL.Append(", ModifyDTTM =GetDate() " & ControlChars.NewLine)
            ' Existing rows with no matching staged key are skipped, so a key that has no
            ' redemptions in this window keeps its stored totals.
            sbSQL.Append("WHERE EXISTS" & ControlChars.NewLine)
            sbSQL.Append("(SELECT T2.RedemptionCYM" & ControlChars.NewLine)
            sbSQL.Append("FROM " & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append(Qualifier & TempTable & " T2" & ControlChars.NewLine)
            Else
                sbSQL.Append("(SELECT" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode," & ControlChars.NewLine)
                sbSQL.Append("SUM(SumFIRedeemed) AS SumFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountFIRedeemed) AS CountFIRedeemed," & ControlChars.NewLine)
                sbSQL.Append("SUM(CountParticipants) As CountParticipants" & ControlChars.NewLine)
                sbSQL.Append("FROM " & Qualifier & TempTable & ControlChars.NewLine)
                sbSQL.Append("GROUP BY" & ControlChars.NewLine)
                sbSQL.Append("RedemptionCYM," & ControlChars.NewLine)
                sbSQL.Append("WICStatus," & ControlChars.NewLine)
                sbSQL.Append("ProgramCode" & ControlChars.NewLine)
                sbSQL.Append(") T2" & ControlChars.NewLine)
            End If

            sbSQL.Append("  WHERE T2.RedemptionCYM = " & Qualifier & "RedemptionReconciliation.RedemptionCYM" & ControlChars.NewLine)
            If Summary = 1 Then
                sbSQL.Append("  AND T2.AgencyID = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            Else
                sbSQL.Append("  AND '00' = " & Qualifier & "RedemptionReconciliation.AgencyID" & ControlChars.NewLine)
            End If
            sbSQL.Append("    AND T2.WICStatus = " & Qualifier & "RedemptionReconciliation.WICStatus" & ControlChars.NewLine)
            sbSQL.Append("    AND T2.ProgramCode = " & Qualifier & "RedemptionReconciliation.ProgramCode" & ControlChars.NewLine)
            sbSQL.Append("    AND (T2.SumFIRedeemed <> " & Qualifier & "RedemptionReconciliation.SumFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("      OR T2.CountFIRedeemed <> " & Qualifier & "RedemptionReconciliation.CountFIRedeemed" & ControlChars.NewLine)
            sbSQL.Append("      OR T2.CountParticipants <> " & Qualifier & "RedemptionReconciliation.CountParticipantsRedeemed)" & ControlChars.NewLine)
            sbSQL.Append(")" & ControlChars.NewLine)
            ' The update runs as a single statement inside the transaction opened above. A failure
            ' rolls back every column change for this pass.
            DBHelper.ExecuteNonQuery(sbSQL.ToString())

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' On error the pass is rolled back and the exception goes back to StartProcess. Rows
            ' committed by the insert of the same pass stay in place.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally

            'Make sure the connection is closed.
            If DBHelper.inTransaction = False And DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Sub

#End Region

End Class
