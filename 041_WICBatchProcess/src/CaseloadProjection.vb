' Rebuilds the CaseLoadProjection rows for one report month from the dates held in process
' control. StartProcess turns three month-end dates into YYYYMM numbers and deletes any rows
' already stored for the report month. It then calls InsertAgencyRecords twice: first for
' per-agency rows, then for one statewide row under agency '00'. Each insert is a single INSERT
' ... SELECT whose UNION ALL branches each fill one or two measures and put zero in the rest, so
' the outer SUM merges them into one row per group. Each database step opens and commits its own
' transaction through the inherited DBHelper.
Imports System.Text

''' <summary>
''' Every table name in the generated SQL is prefixed with the inherited Qualifier, and the
''' inherited mUserId is written into CreateUserid.
''' </summary>
Public Class CaseloadProjection
	Inherits EOMReportingBase


	''' <summary>
	''' The delete runs before the inserts, so a rerun for the same month replaces the month's rows
	''' instead of adding a second set beside them.
	''' </summary>
	Public Sub StartProcess()
		Dim sp As WIC.Utilities.ProcessControl = New WIC.Utilities.ProcessControl
		Dim mgr As WIC.Utilities.SystemManager
		Dim CurrentYYYYMM As Long
		Dim PriorYYYYMM As Long
		Dim L30DayYYYYMM As Long
		Dim SummaryOpt As Integer

		Try
			mgr = New WIC.Utilities.SystemManager

			sp = mgr.GetProcessControlInformation
			mgr = Nothing

			' Get the year and month with year value
			CurrentYYYYMM = WIC.Common.Utilities.GetYearMonth(sp.CloseMonthEndDate)
			PriorYYYYMM = WIC.Common.Utilities.GetYearMonth(sp.PriorMonthEndDate)
			' Later code treats each of these values as a six-digit YYYYMM number, splitting it
			' into four year digits and two month digits.
			L30DayYYYYMM = WIC.Common.Utilities.GetYearMonth(sp.CurrentMonthEndDate)
			sp = Nothing
			' CurrentYYYYMM IS THE YYYYMM ON PROCESS CONTROL FOR CASELOADCLOSEOUT
			' PRIORYYYYMM IS THE YYYYMM OF THE PRIOR MONTH END ON PROCESS CONTROL


			' First delete the current records of the month in case we're rerunning this.
			DeleteRecords(L30DayYYYYMM)

			' Option 1 runs first, so the per-agency rows are inserted and committed before the
			' statewide row is built.
			For SummaryOpt = 1 To 2
				' Arguments bind by position: L30DayYYYYMM fills the parameter named
				' CurrentYYYYMM, CurrentYYYYMM fills CloseOutYYYYMM, and PriorYYYYMM fills the
				' parameter named L30DayYYYYMM. Inside InsertAgencyRecords, the 30-day columns
				' therefore use the prior month-end month.
				InsertAgencyRecords(L30DayYYYYMM, CurrentYYYYMM, PriorYYYYMM, _
				SummaryOpt)
			Next SummaryOpt


		Catch ex As Exception
			WIC.Common.Utilities.Rethrow(ex)
		End Try
	End Sub

	''' <summary>
	''' Builds one INSERT ... SELECT and runs it in its own transaction. CurrentYYYYMM sets the
	''' report year and month, and it also selects the enrollment, reported and reconciliation rows.
	''' CloseOutYYYYMM and L30DayYYYYMM pick the two months behind the CO and 30D redemption
	''' measures.
	''' </summary>
	Private Sub InsertAgencyRecords(ByVal CurrentYYYYMM As Long, _
	  ByVal CloseOutYYYYMM As Long, _
	  ByVal L30DayYYYYMM As Long, ByVal iSummaryOpt As Integer)
		Dim query As StringBuilder = New StringBuilder
		Dim sSelectField As String = String.Empty
		Dim sGroupClause As String = String.Empty

		' iSummaryOpt - summary option to record statewide totals and agency totals
		' and option is   1 = by agency,  2 = State wide
		' note when state wide is first (option 2) we can't get the month and year from the agency records.
		Try
			query.Length = 0
			' Any other option value leaves both strings empty. The SELECT lists then lack
			' AgencyID and ServiceSiteId, and the INSERT fails on a column count mismatch.
			Select Case iSummaryOpt
				Case 1
					' The trailing comma is needed because every use is followed directly by the
					' measure columns.
					sSelectField = "AgencyID, 'ZZ' AS ServiceSiteId,"
					sGroupClause = "GROUP BY AgencyID"

				Case 2
					' With no GROUP BY, each branch collapses to a single row over the whole
					' table, and '00' labels that row as statewide.
					sSelectField = "'00' AS AgencyID, 'ZZ' AS ServiceSiteId,"
					sGroupClause = String.Empty
			End Select
			' Open a database transaction
			DBHelper.BeginTrans()

			' NOTE: Do Not commit this transaction until we have completed the program
			' so in essence, it needs to be all or nothing.

			query.Append("INSERT INTO " & Qualifier & "CaseLoadProjection" & vbCrLf)
			' This column order must match the outer SELECT list and the column order of all six
			' UNION ALL branches below. Adding a measure means changing all of them.
			query.Append("(AgencyID, ServiceSiteId, ReportYear, ReportMonth, EnrollmentCountISS, " & vbCrLf)
			query.Append("RptdPartISS, RdmdPart30D, RdmdPartCO, RdmdFIS30D, RdmdFISCO, " & vbCrLf)
			query.Append("FoodExpCO, AvgRdmdFICost30D, AvgRdmdFICostCO, AvgReconFICostISS, " & vbCrLf)
			query.Append("CreateUserid, CreateDTTM)" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			' For 202403, Left gives "2024" here and Right gives "03" on the next line. PadLeft
			' changes nothing when the number has six digits.
			query.Append("'" & Left(CurrentYYYYMM, 4) & "' AS ReportYear," & vbCrLf)
			query.Append("'" & Right(CurrentYYYYMM, 2).PadLeft(2, "0") & "' AS ReportMonth," & vbCrLf)
			query.Append("SUM(enrollmentcountiss) AS EnrollmentCountISS," & vbCrLf)
			query.Append("SUM(RPTDPARTISS) AS RptdPartISS," & vbCrLf)
			query.Append("SUM(RdmdPart30D) AS RdmdPart30D," & vbCrLf)
			query.Append("SUM(RdmdPartCO) AS RdmdPartCO," & vbCrLf)
			query.Append("SUM(RdmdFIS30D) AS RdmdFIS30D," & vbCrLf)
			query.Append("SUM(RdmdFISCO) AS RdmdFISCO," & vbCrLf)
			query.Append("SUM(FoodExpCO) AS FoodExpCO," & vbCrLf)
			query.Append("SUM(AvgRdmdFICost30D) As AvgRdmdFICost30D," & vbCrLf)
			query.Append("SUM(AvgRdmdFICostCO) As AvgRdmdFICostCO," & vbCrLf)
			query.Append("SUM(AvgReconFICostISS) As AvgReconFICostISS," & vbCrLf)
			' GetDate() stamps the rows with the database server's time, not the batch machine's.
			query.Append("'" & mUserId & "', GetDate()" & vbCrLf)
			query.Append("FROM" & vbCrLf)
			query.Append("(" & vbCrLf)

			' The branches must line up by position, so each one lists every measure, with literal
			' zeros outside its own columns.
			query.Append("--Column EnrollMentCountISS" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			query.Append("COUNT(*) AS EnrollmentCountISS," & vbCrLf)
			query.Append("0 AS RptdPartISS," & vbCrLf)
			query.Append("0 AS RdmdPart30D, 0 AS RdmdPartCO," & vbCrLf)
			query.Append("0 AS RdmdFIS30D, 0 AS RdmdFISCO, 0 AS FoodExpCO," & vbCrLf)
			query.Append("0 As AvgRdmdFICost30D," & vbCrLf)
			query.Append("0 As AvgRdmdFICostCO," & vbCrLf)
			query.Append("0 As AvgReconFICostISS" & vbCrLf)
			query.Append("FROM " & Qualifier & "CaseLoadCountEnrollment" & vbCrLf)
			query.Append("WHERE ParticipationCYM = " & CurrentYYYYMM & vbCrLf)
			query.Append("AND EnrolledThisMonth = 'Y'" & vbCrLf)
			' The same three StateWICID exclusions repeat in the five caseload branches. The
			' reconciliation branch has none.
			query.Append("AND StateWICID <> 'PAIDNISS'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPBY'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPLY'" & vbCrLf)
			query.Append(sGroupClause & vbCrLf)

			query.Append("--Column RptdPartIss" & vbCrLf)
			query.Append("UNION ALL" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			query.Append("0 as EnrollmentCountISS," & vbCrLf)
			query.Append("COUNT(*) AS RptdPartISS," & vbCrLf)
			query.Append("0 AS RdmdPart30D, 0 AS RdmdPartCO," & vbCrLf)
			query.Append("0 AS RdmdFIS30D, 0 AS RdmdFISCO, 0 AS FoodExpCO," & vbCrLf)
			query.Append("0 As AvgRdmdFICost30D," & vbCrLf)
			query.Append("0 As AvgRdmdFICostCO," & vbCrLf)
			query.Append("0 As AvgReconFICostISS" & vbCrLf)
			query.Append("FROM" & vbCrLf)
			query.Append(Qualifier & "CaseloadCount" & vbCrLf)
			query.Append("WHERE" & vbCrLf)
			query.Append("ParticipationCYM = " & CurrentYYYYMM & vbCrLf)
			query.Append("AND RptedThisMonth = 'Y'" & vbCrLf)
			query.Append("AND StateWICID <> 'PAIDNISS'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPBY'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPLY'" & vbCrLf)
			query.Append(sGroupClause & vbCrLf)

			query.Append("--Columns RdmdPartCO, RdmdPart30D" & vbCrLf)
			query.Append("UNION ALL" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			query.Append("0 as EnrollmentCountISS," & vbCrLf)
			query.Append("0 AS RptdPartISS," & vbCrLf)
			' One scan covers both months, and the CASE sends each redeemed row to the column for
			' its month. For example, 12 rows in the 30-day month and 9 in the closeout month give
			' RdmdPart30D 12 and RdmdPartCO 9. If both month values are equal, a row counts in
			' both columns.
			query.Append("SUM(CASE WHEN (ParticipationCYM = " & L30DayYYYYMM & ")" & vbCrLf)
			query.Append("          THEN 1" & vbCrLf)
			query.Append("          ELSE 0" & vbCrLf)
			query.Append("    END) AS RdmdPart30D," & vbCrLf)
			query.Append("SUM(CASE WHEN (ParticipationCYM = " & CloseOutYYYYMM & ")" & vbCrLf)
			query.Append("          THEN 1" & vbCrLf)
			query.Append("          ELSE 0" & vbCrLf)
			query.Append("    END) AS RdmdPartCO," & vbCrLf)
			query.Append("0 AS RdmdFIS30D , 0 AS RdmdFISCO, 0 AS FoodExpCO," & vbCrLf)
			query.Append("0 As AvgRdmdFICost30D," & vbCrLf)
			query.Append("0 As AvgRdmdFICostCO," & vbCrLf)
			query.Append("0 As AvgReconFICostISS" & vbCrLf)
			query.Append("FROM" & vbCrLf)
			query.Append(Qualifier & "CaseloadCount" & vbCrLf)
			query.Append("WHERE" & vbCrLf)
			query.Append("(ParticipationCYM = " & CloseOutYYYYMM & " OR ParticipationCYM = " & L30DayYYYYMM & ")" & vbCrLf)
			query.Append("AND RdmdThisMonth = 'Y'" & vbCrLf)
			query.Append("AND StateWICID <> 'PAIDNISS'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPBY'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPLY'" & vbCrLf)
			query.Append(sGroupClause & vbCrLf)

			' Unlike the branch above, this one has no RdmdThisMonth filter, so every row for
			' either month adds its CountFIRedeemed and SumFIRedeemed.
			query.Append("--Columns RdmdFISCO, RdmdFIS30D, FoodExpCO " & vbCrLf)
			query.Append("UNION ALL" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			query.Append("0 as EnrollmentCountISS," & vbCrLf)
			query.Append("0 AS RptdPartISS," & vbCrLf)
			query.Append("0 AS RdmdPart30D, 0 AS RdmdPartCO," & vbCrLf)
			query.Append("SUM(CASE WHEN (ParticipationCYM = " & L30DayYYYYMM & ")" & vbCrLf)
			query.Append("          THEN CountFIRedeemed" & vbCrLf)
			query.Append("        ELSE 0" & vbCrLf)
			query.Append("   END) AS RdmdFIS30D," & vbCrLf)
			query.Append("SUM(CASE WHEN (ParticipationCYM = " & CloseOutYYYYMM & ")" & vbCrLf)
			query.Append("          THEN CountFIRedeemed" & vbCrLf)
			query.Append("        ELSE 0" & vbCrLf)
			query.Append("   END) AS RdmdFISCO," & vbCrLf)
			' FoodExpCO is rounded to zero decimal places before the outer SUM.
			query.Append("ROUND(SUM(CASE WHEN (ParticipationCYM = " & CloseOutYYYYMM & ")" & vbCrLf)
			query.Append("                 THEN SumFIRedeemed" & vbCrLf)
			query.Append("               ELSE 0" & vbCrLf)
			query.Append("          END),0) AS FoodExpCO," & vbCrLf)
			query.Append("0 As AvgRdmdFICost30D," & vbCrLf)
			query.Append("0 As AvgRdmdFICostCO," & vbCrLf)
			query.Append("0 As AvgReconFICostISS" & vbCrLf)
			query.Append("FROM" & vbCrLf)
			query.Append(Qualifier & "CaseloadCount" & vbCrLf)
			query.Append("WHERE" & vbCrLf)
			query.Append("(ParticipationCYM = " & L30DayYYYYMM & " OR ParticipationCYM = " & CloseOutYYYYMM & ")" & vbCrLf)
			query.Append("AND StateWICID <> 'PAIDNISS'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPBY'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPLY'" & vbCrLf)
			query.Append(sGroupClause & vbCrLf)

			query.Append("--Columns AvgRdmdFICost30D, AvgRdmdFICostCO" & vbCrLf)
			query.Append("UNION ALL" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			query.Append("0 as EnrollmentCountISS," & vbCrLf)
			query.Append("0 AS RptdPartISS," & vbCrLf)
			query.Append("0 AS RdmdPart30D, 0 AS RdmdPartCO," & vbCrLf)
			query.Append("0 AS RdmdFIS30D," & vbCrLf)
			query.Append("0 AS RdmdFISCO," & vbCrLf)
			query.Append("0 AS FoodExpCO," & vbCrLf)
			' The CASE reads ParticipationCYM without aggregating it, which works only because the
			' GROUP BY below always includes ParticipationCYM. Example: the 30-day group has
			' SumFIRedeemed 1000 over CountFIRedeemed 40, giving 25.00 here and 0 in the CO
			' column. The outer SUM then keeps 25.00. The count test avoids division by zero.
			query.Append("ROUND(CASE WHEN (ParticipationCYM = " & L30DayYYYYMM & " AND SUM(CountFIRedeemed) > 0)" & vbCrLf)
			query.Append("                 THEN SUM(SumFIRedeemed) / SUM(CountFIRedeemed)" & vbCrLf)
			query.Append("                 ELSE 0" & vbCrLf)
			query.Append("          END,2) AS AvgRdmdFICost30D," & vbCrLf)
			query.Append("ROUND(CASE WHEN (ParticipationCYM = " & CloseOutYYYYMM & " AND SUM(CountFIRedeemed) > 0)" & vbCrLf)
			query.Append("                 THEN SUM(SumFIRedeemed) / SUM(CountFIRedeemed)" & vbCrLf)
			query.Append("                 ELSE 0" & vbCrLf)
			query.Append("          END,2) AS AvgRdmdFICostCO," & vbCrLf)
			query.Append("0 As AvgReconFICostISS" & vbCrLf)
			query.Append("FROM " & Qualifier & "CaseloadCount" & vbCrLf)
			query.Append("WHERE (ParticipationCYM = " & CloseOutYYYYMM & " OR ParticipationCYM = " & L30DayYYYYMM & ")" & vbCrLf)
			query.Append("AND RdmdThisMonth = 'Y'" & vbCrLf)
			query.Append("AND StateWICID <> 'PAIDNISS'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPBY'" & vbCrLf)
			query.Append("AND StateWICID <> 'FICOMPLY'" & vbCrLf)

			' Even the statewide option must group by ParticipationCYM here, so that one average
			' is produced per month.
			If sGroupClause = String.Empty Then
				query.Append("GROUP BY ParticipationCYM" & vbCrLf)
			Else
				query.Append(sGroupClause & ", ParticipationCYM" & vbCrLf)
			End If

			query.Append("--AvgReconFICostISS" & vbCrLf)
			query.Append("UNION ALL" & vbCrLf)
			query.Append("SELECT" & vbCrLf)
			query.Append(sSelectField & vbCrLf)
			query.Append("0 as EnrollmentCountISS," & vbCrLf)
			query.Append("0 AS RptdPartISS," & vbCrLf)
			query.Append("0 AS RdmdPart30D, 0 AS RdmdPartCO," & vbCrLf)
			query.Append("0 AS RdmdFIS30D," & vbCrLf)
			query.Append("0 AS RdmdFISCO," & vbCrLf)
			query.Append("0 AS FoodExpCO," & vbCrLf)
			query.Append("0 AS AvgRdmdFICost30D," & vbCrLf)
			query.Append("0 AS AvgRdmdFICostCO," & vbCrLf)
			query.Append("ROUND(CASE WHEN (SUM(CountFIRedeemed) > 0 )" & vbCrLf)
			query.Append("            THEN SUM(SumFIRedeemed) / SUM(CountFIRedeemed)" & vbCrLf)
			query.Append("            ELSE 0" & vbCrLf)
			query.Append("      END,2) AS AvgReconFICostISS" & vbCrLf)
			' Reconciliation rows are selected by RedemptionCYM for the report month, not by the
			' two redemption months used above.
			query.Append("FROM " & Qualifier & "RedemptionReconciliation" & vbCrLf)
			query.Append("WHERE RedemptionCYM = " & CurrentYYYYMM & vbCrLf)
			' Agency rows leave out agency '00', and the statewide row uses only rows stored under
			' '00'. The statewide average is read from those rows rather than built from the
			' agency rows.
			If iSummaryOpt = 1 Then
				query.Append("AND AgencyID <> '00'" & vbCrLf)
			Else
				query.Append("AND AgencyID = '00'" & vbCrLf)
			End If
			query.Append(sGroupClause & vbCrLf)

			query.Append(") AS TEMPOUTPUT" & vbCrLf)
			' For option 1, this merges the branch rows of each agency into one row. An agency
			' that appears in only some branches still gets a row, with zeros in the other
			' measures. For option 2, the result is a single row. ServiceSiteId is the constant
			' 'ZZ', so it needs no grouping.
			query.Append(sGroupClause & vbCrLf)

			DBHelper.ExecuteNonQuery(query.ToString)


			' Commit the transaction
			DBHelper.CommitTrans()

		Catch ex As Exception
			' The failed statement is rolled back before the exception is passed on, so a failed
			' insert leaves none of its rows behind.
			DBHelper.RollbackTrans()
			WIC.Common.Utilities.Rethrow(ex)
		Finally
			' The connection is closed only when DBHelper reports no open transaction, so a
			' transaction still in progress keeps its connection.
			If (DBHelper.inTransaction = False) Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
			query = Nothing
		End Try
	End Sub


	''' <summary>
	''' Removes both agency and statewide rows for the report month. It uses the same year and month
	''' formatting as the insert, so the rows it deletes are the ones a rerun would recreate. The
	''' delete is committed before any insert starts.
	''' </summary>
	Private Sub DeleteRecords(ByVal CurrentYYYYMM As Long)
		Dim query As StringBuilder = New StringBuilder

		Try
			' Delete any entries for the months enrollment data passed
			' NOTE: Do Not commit this transaction until we have completed the program
			' so in essence, it needs to be all or nothing.
			DBHelper.BeginTrans()

			query.Append("DELETE FROM " & Qualifier & "CaseloadProjection" & vbCrLf)
			' ReportYear and ReportMonth are compared as quoted strings, for example '2024' and
			' '03', matching the way the insert writes them.
			query.Append("WHERE ReportYear = '" & Left(CurrentYYYYMM, 4) & "' AND ReportMonth = '" & Right(CurrentYYYYMM, 2).PadLeft(2, "0") & "'")

			DBHelper.ExecuteNonQuery(query.ToString)

			DBHelper.CommitTrans()

		Catch ex As Exception
			DBHelper.RollbackTrans()
			WIC.Common.Utilities.Rethrow(ex)
		Finally
			' The connection is handled the same way as after the insert: it is closed only when
			' no transaction is open.
			If (DBHelper.inTransaction = False) Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
			query = Nothing
		End Try
	End Sub
End Class
