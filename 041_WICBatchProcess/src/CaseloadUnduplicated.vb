Imports Wic.Utilities
Imports System.Text
Public Class CaseloadUnduplicated
    Inherits EOMReportingBase
    ''' <summary>
    ''' Runs the whole rebuild in a fixed order: every insert round completes before any update
    ''' round runs. Because of that order, an update for an earlier month can lower the stored month
    ''' on a row that an insert for a later month created. A failure at any point goes to Rethrow,
    ''' and rounds that were already committed stay in the tables because each helper commits its
    ''' own transaction.
    ''' </summary>
    Public Sub StartProcess()
        ' Year-month value of the month in the current round; every insert and update uses it as
        ' its month filter.
        Dim participationCYM As Long
        ' Fiscal year key for the current round, written into and matched against the FISCALYEAR
        ' column of the target table.
        Dim fiscalYear As Long
        ' j selects the year group and k selects the month in both loop passes.
        Dim j As Integer
        Dim k As Integer

        ' Doubles as the table name suffix, so CALENDAR, STATE and FEDERAL select
        ' CASELOADCOUNTUNDUPCALENDAR, CASELOADCOUNTUNDUPSTATE and CASELOADCOUNTUNDUPFEDERAL.
        Dim procGroup As String = String.Empty

        Dim pc As New WIC.Utilities.ProcessControl

        Try
            Dim sMgr As New WIC.Utilities.SystemManager
            ' Supplies the state and federal fiscal year start dates and the close, prior and
            ' current month end dates used below.
            pc = sMgr.GetProcessControlInformation
            sMgr = Nothing

            ' Each date is reduced by GetYearMonth to a year-month number; the two start values
            ' feed GetFiscalYear and the three month ends become the months processed.
            Dim currentStateFiscalYearCYM As Long = WIC.Common.Utilities.GetYearMonth(pc.StateCurrentYearStartDate)
            Dim currentFederalFiscalYearCYM As Long = WIC.Common.Utilities.GetYearMonth(pc.FederalCurrentYearStartDate)
            Dim closeCYM As Long = WIC.Common.Utilities.GetYearMonth(pc.CloseMonthEndDate)
            Dim priorCYM As Long = WIC.Common.Utilities.GetYearMonth(pc.PriorMonthEndDate)
            Dim currentCYM As Long = WIC.Common.Utilities.GetYearMonth(pc.CurrentMonthEndDate)

            pc = Nothing

            ' The outer loop picks the year group and the inner loop the month, in the order
            ' close, prior, current, giving nine insert rounds in all.
            For j = 1 To 3
                For k = 1 To 3
                    Select Case k
                        Case 1
                            participationCYM = closeCYM
                        Case 2
                            participationCYM = priorCYM
                        Case 3
                            participationCYM = currentCYM
                    End Select

                    Select Case j
                        Case 1
                            ' The calendar year is the first four digits of the year-month value;
                            ' Left returns a string, which implicit conversion turns back into the
                            ' Long.
                            fiscalYear = Left(participationCYM, 4)
                            procGroup = "CALENDAR"
                        Case 2
                            ' State and federal years depend on which side of the fiscal year
                            ' start the month falls; see GetFiscalYear.
                            fiscalYear = GetFiscalYear(participationCYM, currentStateFiscalYearCYM)
                            procGroup = "STATE"
                        Case 3
                            fiscalYear = GetFiscalYear(participationCYM, currentFederalFiscalYearCYM)
                            procGroup = "FEDERAL"
                    End Select
                    ' The reported/redeemed insert runs before the enrolled insert for the same
                    ' round. A participant found in both sources therefore gets a row here and is
                    ' skipped by the enrolled insert, and that participant's enrolled fields are
                    ' filled later by UpdateEnrolledRecords.
                    InsertRptedRdmdRecords(participationCYM, fiscalYear, procGroup)
                    InsertEnrolledRecords(participationCYM, fiscalYear, procGroup)

                Next

            Next

            ' Reindexing happens once, after all nine insert rounds and before any update; these
            ' names carry the dbo prefix directly rather than Qualifier.
            WIC.Common.Utilities.ReindexTable("dbo.CASELOADCOUNTUNDUPCALENDAR", DBHelper)
            WIC.Common.Utilities.ReindexTable("dbo.CASELOADCOUNTUNDUPFEDERAL", DBHelper)
            WIC.Common.Utilities.ReindexTable("dbo.CASELOADCOUNTUNDUPSTATE", DBHelper)

            ' The second pass repeats the same nine group and month rounds, now running the
            ' updates against the rows the first pass created.
            For j = 1 To 3
                For k = 1 To 3
                    Select Case k
                        Case 1
                            participationCYM = closeCYM
                        Case 2
                            participationCYM = priorCYM
                        Case 3
                            participationCYM = currentCYM
                    End Select

                    Select Case j
                        Case 1
                            fiscalYear = Left(participationCYM, 4)
                            procGroup = "CALENDAR"
                        Case 2
                            fiscalYear = GetFiscalYear(participationCYM, currentStateFiscalYearCYM)
                            procGroup = "STATE"
                        Case 3
                            fiscalYear = GetFiscalYear(participationCYM, currentFederalFiscalYearCYM)
                            procGroup = "FEDERAL"
                    End Select

                    ' The reported/redeemed update runs before the enrolled update in each round;
                    ' both can set AMOUNTBREASTFED, so when both touch a row the enrollment value
                    ' is the one left.
                    UpdateRptedRdmdRecords(participationCYM, fiscalYear, procGroup)
                    UpdateEnrolledRecords(participationCYM, fiscalYear, procGroup)

                Next

            Next

            ' Runs after every round, so any row that still has no month in all three groups is
            ' removed from all three tables.
            DeleteInvalidData()

        Catch ex As Exception
            ' Earlier rounds committed their own transactions, so their changes remain after a
            ' failure here.
            WIC.Common.Utilities.Rethrow(ex)
        End Try

    End Sub

    ' Insert into CASELOADCOUNTUNDUP new records required for participants
    ' who were reported this month and/or redeemed this month. Populate 
    ' only the reported and redeemed fields in the new record.
    Private Sub InsertRptedRdmdRecords(ByVal participationCYM As Long, _
                                       ByVal fiscalYear As Long, _
                                       ByVal tableNameSuffix As String)

        ' Column order must match the SELECT list built below: fiscal year, id, six reported
        ' fields, six redeemed fields, create user, create time and amount breastfed, seventeen in
        ' all.
        Const FIELD_NAMES As String = _
            "(FISCALYEAR, STATEWICID," & vbNewLine & _
            "REPORTEDPARTCYM, REPORTEDPARTAGENCYID, REPORTEDPARTSERVICESITEID, REPORTEDPARTWICSTATUS," & vbNewLine & _
            "REPORTEDPARTPRIORITY, REPORTEDPARTSUBPRIORITY," & vbNewLine & _
            "REDEEMEDPARTCYM, REDEEMEDPARTAGENCYID, REDEEMEDPARTSERVICESITEID, REDEEMEDPARTWICSTATUS," & vbNewLine & _
            "REDEEMEDPARTPRIORITY, REDEEMEDPARTSUBPRIORITY," & vbNewLine & _
            "CREATEUSERID, CREATEDTTM, AMOUNTBREASTFED)" & vbNewLine

        Dim sqlCmd As String = String.Empty

        Try
            ' This insert has its own transaction on the shared DBHelper; the commit or rollback
            ' for it is in this method.
            DBHelper.BeginTrans()

            ' Do the insert for records reported and/or redeemed this month.
            sqlCmd = sqlCmd & _
                "INSERT INTO " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                vbNewLine
            sqlCmd = sqlCmd & FIELD_NAMES

            sqlCmd = sqlCmd & "SELECT" & vbNewLine
            ' The fiscal year is written as a literal number, so every row inserted by this call
            ' carries the same key.
            sqlCmd = sqlCmd & fiscalYear & " AS FISCALYEAR," & vbNewLine
            sqlCmd = sqlCmd & "C.STATEWICID," & vbNewLine

            ' Reported columns are filled only when the participant was reported this month. A
            ' participant who was only redeemed gets NULL here, which the update pass treats as no
            ' month stored yet.
            sqlCmd = sqlCmd & "CASE WHEN (C.RPTEDTHISMONTH = 'Y') THEN C.PARTICIPATIONCYM ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RPTEDTHISMONTH = 'Y') THEN C.AGENCYID ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RPTEDTHISMONTH = 'Y') THEN C.SERVICESITEID ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RPTEDTHISMONTH = 'Y') THEN C.WICSTATUS ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RPTEDTHISMONTH = 'Y') THEN C.PRIORITY ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RPTEDTHISMONTH = 'Y') THEN C.SUBPRIORITY ELSE NULL END," & vbNewLine

            ' Redeemed columns follow the same rule on RDMDTHISMONTH, independently of the
            ' reported group.
            sqlCmd = sqlCmd & "CASE WHEN (C.RDMDTHISMONTH = 'Y') THEN C.PARTICIPATIONCYM ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RDMDTHISMONTH = 'Y') THEN C.AGENCYID ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RDMDTHISMONTH = 'Y') THEN C.SERVICESITEID ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RDMDTHISMONTH = 'Y') THEN C.WICSTATUS ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RDMDTHISMONTH = 'Y') THEN C.PRIORITY ELSE NULL END," & vbNewLine
            sqlCmd = sqlCmd & "CASE WHEN (C.RDMDTHISMONTH = 'Y') THEN C.SUBPRIORITY ELSE NULL END," & vbNewLine

            ' Single quotes in the user id are doubled so the value stays inside the SQL string
            ' literal.
            sqlCmd = sqlCmd & "'" & Replace(mUserId, "'", "''") & "'," & vbNewLine
            ' Creation time comes from the client clock, including time of day, formatted by
            ' DateFormat; InsertEnrolledRecords stores the date only.
            sqlCmd = sqlCmd & "'" & System.DateTime.Now.ToString(DateFormat) & "'," & vbNewLine
            sqlCmd = sqlCmd & "C.AmountBreastfed" & vbNewLine

            sqlCmd = sqlCmd & "FROM" & vbNewLine
            sqlCmd = sqlCmd & Qualifier & "CASELOADCOUNT C" & vbNewLine
            sqlCmd = sqlCmd & "WHERE" & vbNewLine
            ' Only rows for this round's month that have at least one of the two flags and
            ' PROGRAMCODE 0 are taken.
            sqlCmd = sqlCmd & "C.PARTICIPATIONCYM = " & participationCYM & vbNewLine
            sqlCmd = sqlCmd & "AND (C.RPTEDTHISMONTH = 'Y' OR C.RDMDTHISMONTH = 'Y')" & vbNewLine
            sqlCmd = sqlCmd & "AND C.PROGRAMCODE = 0" & vbNewLine

            ' Skips any participant who already has a row for this fiscal year, whichever month or
            ' source created it; this month's data reaches such rows only through the update pass.
            sqlCmd = sqlCmd & "AND NOT EXISTS" & vbNewLine
            sqlCmd = sqlCmd & "(SELECT CLUF.STATEWICID" & vbNewLine
            sqlCmd = sqlCmd & " FROM " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & " CLUF" & vbNewLine
            sqlCmd = sqlCmd & "Where CLUF.FiscalYear = " & fiscalYear & vbNewLine
            sqlCmd = sqlCmd & "AND CLUF.STATEWICID = C.STATEWICID" & vbNewLine
            sqlCmd = sqlCmd & ")" & vbNewLine


            DBHelper.ExecuteNonQuery(sqlCmd)

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' A failure undoes only this insert; rows from earlier rounds were already committed.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)

        Finally
            ' The shared connection is closed only when DBHelper reports no open transaction and
            ' the connection is still open.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ' Update the existing records in CASELOADCOUNTUNDUP for participants
    ' who were reported this month and/or redeemed this month. Populate 
    ' the reported and redeemed fields where this month is earlier than
    ' the month already stored.
    Private Sub UpdateRptedRdmdRecords(ByVal participationCYM As Long, _
                                       ByVal fiscalYear As Long, _
                                       ByVal tableNameSuffix As String)

        Dim sqlCmd As New StringBuilder

        Try
            DBHelper.BeginTrans()

            ' Do the update for records reported and/or redeemed this month.
            sqlCmd.Length = 0
            ' Update any fields that are used to caluculate the unducplicated 
            ' numbers which have already been seeded into the new records.

            sqlCmd.Append(" UPDATE " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & " ")
            ' Every SET expression in one UPDATE reads the row as it was before the statement.
            ' Later fields therefore compare against the old REPORTEDPARTCYM, even though
            ' REPORTEDPARTCYM itself is assigned first.
            sqlCmd.Append(" SET ")

            ' Reported Participant CYM
            sqlCmd.Append(" REPORTEDPARTCYM=(SELECT ")
            ' The reported group is replaced only when the participant was reported this month and
            ' the month is earlier than the stored one. A stored NULL becomes month + 1 through
            ' ISNULL and so passes, and a stored 0 passes through the OR. Example: with 123405
            ' stored, round 123403 stores 123403, while round 123407 keeps 123405.
            sqlCmd.Append(" 	CASE WHEN (RPTEDTHISMONTH = 'Y' AND " & _
                              "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0)) ")
            sqlCmd.Append(" 	THEN ParticipationCYM ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM ")
            ' The subquery finds this participant's CASELOADCOUNT row for the round's month with
            ' PROGRAMCODE 0; the FISCALYEAR test ties the target row to the round's fiscal year.
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & " " & _
                             " AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Reported Agency ID
            sqlCmd.Append(" REPORTEDPARTAGENCYID=(SELECT ")
            ' Each remaining reported field repeats the same test against the stored
            ' REPORTEDPARTCYM, so the six reported fields change together or not at all.
            sqlCmd.Append(" 	CASE WHEN (RPTEDTHISMONTH = 'Y' AND " & _
                                "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN AGENCYID ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTAGENCYID ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Reported Service Site ID
            sqlCmd.Append(" REPORTEDPARTSERVICESITEID=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RPTEDTHISMONTH = 'Y' AND " & _
                                    "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN SERVICESITEID ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTSERVICESITEID ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Reported WIC Status
            sqlCmd.Append(" REPORTEDPARTWICSTATUS=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RPTEDTHISMONTH = 'Y' AND " & _
                                "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN WICSTATUS ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTWICSTATUS ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Reported Priority
            sqlCmd.Append(" REPORTEDPARTPRIORITY=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RPTEDTHISMONTH = 'Y' AND " & _
                                        "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0)) ")
            sqlCmd.Append(" 	THEN PRIORITY ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTPRIORITY ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Reported Sub Priority
            sqlCmd.Append(" REPORTEDPARTSUBPRIORITY=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RPTEDTHISMONTH = 'Y' AND " & _
                                      "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0)) ")
            sqlCmd.Append(" 	THEN SUBPRIORITY ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTSUBPRIORITY ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' ----- Redeemed Data Group -----
            ' Redeemed Participant CYM
            sqlCmd.Append(" REDEEMEDPARTCYM=(SELECT ")
            ' The redeemed group uses the same rule keyed on RDMDTHISMONTH and the stored
            ' REDEEMEDPARTCYM, so one row can hold reported data from one month and redeemed data
            ' from another.
            sqlCmd.Append(" 	CASE WHEN (RDMDTHISMONTH = 'Y' AND " & _
                                    "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN PARTICIPATIONCYM ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Redeemed Agency ID
            sqlCmd.Append(" REDEEMEDPARTAGENCYID=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RDMDTHISMONTH = 'Y' AND " & _
                                "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN AGENCYID ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTAGENCYID ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Redeemed Service Site ID
            sqlCmd.Append(" REDEEMEDPARTSERVICESITEID=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RDMDTHISMONTH = 'Y' AND " & _
                                    "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN SERVICESITEID ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTSERVICESITEID ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Redeemed WIC Status
            sqlCmd.Append(" REDEEMEDPARTWICSTATUS=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RDMDTHISMONTH = 'Y' AND " & _
                                "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN WICSTATUS ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTWICSTATUS ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Redeemed Priority
            sqlCmd.Append(" REDEEMEDPARTPRIORITY=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RDMDTHISMONTH = 'Y' AND " & _
                                        "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN PRIORITY ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTPRIORITY ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Redeemed Sub Priority
            sqlCmd.Append(" REDEEMEDPARTSUBPRIORITY=(SELECT ")
            sqlCmd.Append(" 	CASE WHEN (RDMDTHISMONTH = 'Y' AND " & _
                                    "(PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0))  ")
            sqlCmd.Append(" 	THEN SUBPRIORITY ")
            sqlCmd.Append(" 	ELSE CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTSUBPRIORITY ")
            sqlCmd.Append(" 	END FROM " & Qualifier & "CASELOADCOUNT WHERE CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0), ")

            ' Single quotes in the user id are doubled to keep the SQL literal intact.
            sqlCmd.Append(" MODIFYUSERID='" & Replace(mUserId, "'", "''") & "', ")
            ' Modification time comes from the database server clock, while the insert's creation
            ' time comes from the client.
            sqlCmd.Append(" MODIFYDTTM=getDate(), ")

            ' AMOUNTBREASTFED has no CASE. Every row the WHERE clause admits takes this month's
            ' value, even when neither field group changes for that row.
            sqlCmd.Append(" AMOUNTBREASTFED=(SELECT AmountBreastfed ")
            sqlCmd.Append("                  FROM " & Qualifier & "CASELOADCOUNT WHERE  CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR=" & fiscalYear.ToString & _
                          "  AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID AND PARTICIPATIONCYM = " & participationCYM.ToString & " AND PROGRAMCODE = 0)")

            ' Limits the update to participants with a flagged CASELOADCOUNT row for this month
            ' whose stored reported or redeemed month is later, NULL or zero. Rows whose stored
            ' months are both already earlier are not touched at all.
            sqlCmd.Append(" WHERE EXISTS ")
            sqlCmd.Append(" ( ")
            sqlCmd.Append(" SELECT  ")
            sqlCmd.Append(" 	STATEWICID ")
            sqlCmd.Append(" FROM  ")
            sqlCmd.Append(" 	" & Qualifier & "CASELOADCOUNT WC ")
            sqlCmd.Append(" WHERE  ")
            sqlCmd.Append(" 	PARTICIPATIONCYM = " & participationCYM.ToString & " ")
            sqlCmd.Append(" 	AND (RPTEDTHISMONTH = 'Y' OR RDMDTHISMONTH = 'Y') ")
            sqlCmd.Append(" 	AND PROGRAMCODE = 0 ")
            ' This is to make the update work against each year's table.
            sqlCmd.Append(" 	AND " & fiscalYear.ToString & " = CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR ")
            sqlCmd.Append(" 	AND STATEWICID = CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID ")
            ' Only find match records for ones not updated
            sqlCmd.Append(" 	AND (((PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM,PARTICIPATIONCYM + 1)) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REPORTEDPARTCYM = 0) ")
            sqlCmd.Append(" 	OR  ((PARTICIPATIONCYM < ISNULL(CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM,PARTICIPATIONCYM + 1)) Or " & _
                              "CASELOADCOUNTUNDUP" & tableNameSuffix & ".REDEEMEDPARTCYM = 0)) ")
            sqlCmd.Append(" ) ")


            DBHelper.ExecuteNonQuery(sqlCmd.ToString)

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Rolls back only this round's update before passing the error on.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)

        Finally

            ' Same connection rule as the other helpers: close only with no open transaction and
            ' an open connection.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Adds rows for participants enrolled in the round's month who have no row yet for this fiscal
    ''' year. Only the enrolled fields, the create columns and the amount breastfed are given
    ''' values.
    ''' </summary>
    Private Sub InsertEnrolledRecords(ByVal participationCYM As Long, _
                                         ByVal fiscalYear As Long, _
                                         ByVal tableNameSuffix As String)

        ' Column order matches the SELECT list below, eleven columns in all.
        Const FIELD_NAMES As String = _
            "(FISCALYEAR, STATEWICID," & vbNewLine & _
            "ENROLLPARTCYM," & vbNewLine & _
            "ENROLLPARTAGENCYID," & vbNewLine & _
            "ENROLLPARTSERVICESITEID," & vbNewLine & _
            "ENROLLPARTWICSTATUS," & vbNewLine & _
            "ENROLLPARTPRIORITY," & vbNewLine & _
            "ENROLLPARTSUBPRIORITY," & vbNewLine & _
            "CREATEUSERID, CREATEDTTM, AMOUNTBREASTFED)" & vbNewLine

        Dim sqlCmd As String = String.Empty

        Try
            ' This insert has its own transaction, committed or rolled back below.
            DBHelper.BeginTrans()


            ' Now do the second pass to select only unmatched 
            ' participant information in the master and insert it as 
            ' new records into the CASELOADCOUNTUNDUP.
            sqlCmd = sqlCmd & _
                "INSERT INTO " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                vbNewLine
            sqlCmd = sqlCmd & FIELD_NAMES

            sqlCmd = sqlCmd & "SELECT" & vbNewLine
            sqlCmd = sqlCmd & fiscalYear & " AS FISCALYEAR," & vbNewLine
            sqlCmd = sqlCmd & "CE.STATEWICID," & vbNewLine
            ' The enrolled columns are copied directly, since the ENROLLEDTHISMONTH filter below
            ' already limits the rows to enrolled participants.
            sqlCmd = sqlCmd & "CE.PARTICIPATIONCYM," & vbNewLine
            sqlCmd = sqlCmd & "CE.AGENCYID," & vbNewLine
            sqlCmd = sqlCmd & "CE.SERVICESITEID," & vbNewLine
            sqlCmd = sqlCmd & "CE.WICSTATUS," & vbNewLine
            sqlCmd = sqlCmd & "CE.PRIORITY," & vbNewLine
            sqlCmd = sqlCmd & "CE.SUBPRIORITY," & vbNewLine
            ' Single quotes in the user id are doubled to keep the SQL literal intact.
            sqlCmd = sqlCmd & "'" & Replace(mUserId, "'", "''") & "'," & vbNewLine
            ' Stores the date without time of day, unlike InsertRptedRdmdRecords.
            sqlCmd = sqlCmd & "'" & System.DateTime.Now.Date.ToString(DateFormat) & "'," & vbNewLine
            sqlCmd = sqlCmd & "CE.AMOUNTBREASTFED" & vbNewLine

            sqlCmd = sqlCmd & "FROM" & vbNewLine
            sqlCmd = sqlCmd & Qualifier & "CASELOADCOUNTENROLLMENT CE" & vbNewLine
            sqlCmd = sqlCmd & "WHERE" & vbNewLine
            ' Takes enrollment rows for this round's month with ENROLLEDTHISMONTH set and
            ' PROGRAMCODE 0.
            sqlCmd = sqlCmd & "CE.PARTICIPATIONCYM = " & participationCYM & vbNewLine
            sqlCmd = sqlCmd & "AND CE.ENROLLEDTHISMONTH = 'Y'" & vbNewLine
            sqlCmd = sqlCmd & "AND CE.PROGRAMCODE = 0" & vbNewLine

            ' NOT EXISTS sees the rows InsertRptedRdmdRecords committed for the same round, so a
            ' participant who was also reported or redeemed this month is not inserted a second
            ' time.
            sqlCmd = sqlCmd & "AND NOT EXISTS" & vbNewLine
            sqlCmd = sqlCmd & "(SELECT CLUF.STATEWICID" & vbNewLine
            sqlCmd = sqlCmd & "FROM " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & " CLUF" & vbNewLine
            sqlCmd = sqlCmd & "Where CLUF.FiscalYear = " & fiscalYear & vbNewLine
            sqlCmd = sqlCmd & "AND CLUF.STATEWICID = CE.STATEWICID" & vbNewLine
            sqlCmd = sqlCmd & ")" & vbNewLine

            DBHelper.ExecuteNonQuery(sqlCmd)

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Undoes only this insert; earlier rounds stay committed.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)

        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the enrolled fields on existing rows when the round's month is earlier than the
    ''' stored ENROLLPARTCYM, or that value is NULL or zero. The WHERE EXISTS alone makes that
    ''' choice, so the SET subqueries copy values without a CASE.
    ''' </summary>
    Private Sub UpdateEnrolledRecords(ByVal participationCYM As Long, _
                                           ByVal fiscalYear As Long, _
                                           ByVal tableNameSuffix As String)

        Dim sqlCmd As New StringBuilder

        Try
            DBHelper.BeginTrans()

            sqlCmd.Length = 0
            sqlCmd.Append(" UPDATE  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & "  ")
            ' Each SET subquery matches the enrollment row by participant, the round's month and
            ' PROGRAMCODE 0 without checking ENROLLEDTHISMONTH; the WHERE EXISTS below supplies
            ' that check.
            sqlCmd.Append(" SET ")

            ' Enrolled Participant CYM
            sqlCmd.Append(" ENROLLPARTCYM=" & _
                    "(SELECT CE.PARTICIPATIONCYM " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ), ")
            ' Enrolled Agency ID
            sqlCmd.Append(" ENROLLPARTAGENCYID=" & _
                    "(SELECT CE.AGENCYID " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ), ")

            ' Enrolled Service Site ID
            sqlCmd.Append(" ENROLLPARTSERVICESITEID=" & _
                    "(SELECT CE.SERVICESITEID " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ), ")

            ' Enrolled WIC Status
            sqlCmd.Append(" ENROLLPARTWICSTATUS=" & _
                    "(SELECT CE.WICSTATUS " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ), ")

            ' Enrolled Priority
            sqlCmd.Append(" ENROLLPARTPRIORITY=" & _
                    "(SELECT CE.PRIORITY " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ), ")

            ' Enrolled Sub Priority
            sqlCmd.Append(" ENROLLPARTSUBPRIORITY=" & _
                    "(SELECT CE.SUBPRIORITY " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ), ")

            ' Single quotes in the user id are doubled to keep the SQL literal intact.
            sqlCmd.Append(" MODIFYUSERID='" & Replace(mUserId, "'", "''") & "', ")
            ' Modification time comes from the database server clock.
            sqlCmd.Append(" MODIFYDTTM=GetDate(), ")

            ' AMOUNTBREASTFED is replaced from the enrollment row, overriding the value
            ' UpdateRptedRdmdRecords set in the same round when both updates touch the row.
            sqlCmd.Append(" AMOUNTBREASTFED=(SELECT CE.AMOUNTBREASTFED " & _
                    "FROM  " & Qualifier & "CASELOADCOUNTENROLLMENT CE " & _
                    "WHERE  " & fiscalYear.ToString & "  =  " & Qualifier & _
                    "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".FISCALYEAR AND CE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".STATEWICID AND CE.PARTICIPATIONCYM =  " & _
                    participationCYM.ToString & "  AND CE.PROGRAMCODE = 0 ) ")


            ' Example: with 123405 stored, round 123403 gives 123403 < 123405, so the row updates,
            ' while round 123407 fails and 123405 stays. With NULL stored, ISNULL yields 123404
            ' for round 123403, so the row updates.
            sqlCmd.Append(" WHERE EXISTS ")
            sqlCmd.Append(" ( ")
            sqlCmd.Append(" 	SELECT  ")
            sqlCmd.Append(" 		WCE.STATEWICID ")
            sqlCmd.Append(" 	FROM  ")
            sqlCmd.Append(" 		 " & Qualifier & "CASELOADCOUNTENROLLMENT WCE ")
            sqlCmd.Append(" 	WHERE  ")
            sqlCmd.Append(" 		WCE.PARTICIPATIONCYM =  " & participationCYM.ToString & "  ")
            ' Only enrollment rows flagged for this month can trigger the update, which also means
            ' the SET subqueries return a row for every updated record.
            sqlCmd.Append(" 		AND WCE.ENROLLEDTHISMONTH = 'Y' ")
            sqlCmd.Append(" 		AND WCE.PROGRAMCODE = 0 ")
            sqlCmd.Append(" 		AND  " & fiscalYear.ToString & "  =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & ".FISCALYEAR ")
            sqlCmd.Append(" 		AND WCE.STATEWICID =  " & Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & ".STATEWICID ")
            ' Only find match records for ones not updated
            sqlCmd.Append(" 		AND ((WCE.PARTICIPATIONCYM < ISNULL( " & _
                 Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".ENROLLPARTCYM,WCE.PARTICIPATIONCYM + 1)) Or  " & _
                Qualifier & "CASELOADCOUNTUNDUP" & tableNameSuffix & _
                    ".ENROLLPARTCYM = 0) ")
            sqlCmd.Append(" ) ")


            DBHelper.ExecuteNonQuery(sqlCmd.ToString)

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Rolls back only this round's enrolled update before passing the error on.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)

        Finally

            ' Closes the shared connection only when no transaction is open and the connection is
            ' open.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
            sqlCmd = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Removes rows from all three tables in which the enrolled, reported and redeemed months are
    ''' all NULL or zero. The three deletes share one transaction, so a failure in any of them rolls
    ''' back all three.
    ''' </summary>
    Private Sub DeleteInvalidData()

        Try
            DBHelper.BeginTrans()

            Dim sqlCmd As String = ("DELETE FROM " & Qualifier & "CASELOADCOUNTUNDUPCALENDAR" & vbNewLine)
            sqlCmd = sqlCmd & " WHERE "
            ' ISNULL folds NULL into 0, so a row with NULL in one column and 0 in the others still
            ' matches.
            sqlCmd = sqlCmd & "ISNULL(ENROLLPARTCYM,0) = 0" & vbNewLine
            sqlCmd = sqlCmd & "AND ISNULL(REPORTEDPARTCYM,0) = 0" & vbNewLine
            sqlCmd = sqlCmd & "AND ISNULL(REDEEMEDPARTCYM,0) = 0" & vbNewLine

            DBHelper.ExecuteNonQuery(sqlCmd)

            sqlCmd = ("DELETE FROM " & Qualifier & "CASELOADCOUNTUNDUPSTATE" & vbNewLine)
            sqlCmd = sqlCmd & " WHERE "
            sqlCmd = sqlCmd & "ISNULL(ENROLLPARTCYM,0) = 0" & vbNewLine
            sqlCmd = sqlCmd & "AND ISNULL(REPORTEDPARTCYM,0) = 0" & vbNewLine
            sqlCmd = sqlCmd & "AND ISNULL(REDEEMEDPARTCYM,0) = 0" & vbNewLine

            DBHelper.ExecuteNonQuery(sqlCmd)

            sqlCmd = ("DELETE FROM " & Qualifier & "CASELOADCOUNTUNDUPFEDERAL" & vbNewLine)
            sqlCmd = sqlCmd & " WHERE "
            sqlCmd = sqlCmd & "ISNULL(ENROLLPARTCYM,0) = 0" & vbNewLine
            sqlCmd = sqlCmd & "AND ISNULL(REPORTEDPARTCYM,0) = 0" & vbNewLine
            sqlCmd = sqlCmd & "AND ISNULL(REDEEMEDPARTCYM,0) = 0" & vbNewLine

            DBHelper.ExecuteNonQuery(sqlCmd)

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Rolls back all three deletes together before passing the error on.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Maps a year-month to a fiscal year key by comparing it with the start of the current fiscal
    ''' year and touches no database. Example: with start 123410, 123405 gives 1234, and both 123410
    ''' and 123411 give 1235.
    ''' </summary>
    Public Function GetFiscalYear(ByVal participationCYM As Long, _
                                  ByVal fiscalYearStartCYM As Long) As Long
        Try

            ' Take the year of the fiscal year start; months on or
            ' after the fiscal year start belong to the next year.
            Dim tempYR As Long = 0
            ' Comparing the two whole numbers orders months correctly only when both carry the
            ' year before the month with the same number of digits.
            If (participationCYM < fiscalYearStartCYM) Then
                ' Left returns the first four characters as a string; assigning it to the Long
                ' relies on implicit conversion.
                tempYR = Left(fiscalYearStartCYM, 4)
            Else
                ' The four-character year is converted to a number before one is added.
                tempYR = CLng(Left(fiscalYearStartCYM, 4)) + 1
            End If

            Return tempYR

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex)

        End Try

    End Function


End Class
