' Adds caseload count rows for fully breastfed infants and for mothers of infants older than six
' months whose enrollment shows breastfeeding amount '5', over the months from the close-out month
' through the current month. StartProcess reads the process-control dates and turns them into
' yyyyMM strings and a next-month start/end pair. It then runs two insert steps in a fixed order.
' Each step puts the temp-table script from LoadChildAndMotherTableSql in front of its own
' statements and sends the whole text as one batch inside its own DBHelper transaction. The mother
' step also calls SaveInitialParticipation for three months inside that same transaction before
' committing.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Utilities
Imports System.Data.SqlClient

Public Class CaseLoadFullyBreastFed
    Inherits EOMReportingBase

    ''' <summary>
    ''' Both steps receive the same four strings. closeOutDate and currentDate are yyyyMM, so they
    ''' sort in date order as text and as numbers, and SQL BETWEEN includes both ends: 202401 to
    ''' 202403 covers January, February and March.
    ''' </summary>
    Public Sub StartProcess()
        Dim closeOutDate As String
        Dim currentDate As String
        Dim nextMonthEndDate As String
        Dim nextMonthStartDate As String
        Dim procCont As New ProcessControl

        Try
            Dim manager As New SystemManager
            ' The process-control row is read once, and its three month-end dates drive every
            ' range used below.
            procCont = manager.GetProcessControlInformation
            manager = Nothing

            closeOutDate = procCont.CloseMonthEndDate.ToString("yyyyMM")
            currentDate = procCont.CurrentMonthEndDate.ToString("yyyyMM")
            ' The full date-time text is needed because it is embedded as a quoted literal and
            ' compared against CERTCONTACT dates in the postpartum branch of the child-mother
            ' script, e.g. "2024-04-30 23:59:59".
            nextMonthEndDate = procCont.NextMonthEndDate.ToString("yyyy-MM-dd HH:mm:ss")
            ' This relies on the fixed layout of the format above. Positions 0-7 hold
            ' "yyyy-MM-". So "yyyy-MM-31 23:59:59" becomes "yyyy-MM-01 00:00:00", the
            ' start of the month's first day.
            nextMonthStartDate = nextMonthEndDate.Substring(0, 8) + "01 00:00:00"
            procCont = Nothing

            ' Infants must go first. Their new CASELOADCOUNT rows carry RPTEDTHISMONTH 'Y', which
            ' the mother step's #InfantInfo filter requires, so swapping the calls would leave out
            ' mothers of infants added here.
            InsertFullyBreastFedInfants(closeOutDate, currentDate, nextMonthStartDate, nextMonthEndDate)

            InsertMothersPBFInfantsMax(closeOutDate, currentDate, nextMonthStartDate, nextMonthEndDate)

        Catch ex As Exception
            WIC.Common.Utilities.Rethrow(ex) ' Exception is logged at the Command Line level
        End Try
    End Sub


    ''' <summary>
    ''' Copies enrollment rows for infants with FULLYBREASTFED 'Y' into CASELOADCOUNT, but only
    ''' where a mother paired in #ChildAndMother already has a reported CASELOADCOUNT row for the
    ''' same month; the infant takes that mother's agency and service site.
    ''' </summary>
    Private Sub InsertFullyBreastFedInfants(ByVal closeOutDate As String, ByVal currentDate As String, ByVal nextMonthStartDate As String, ByVal nextMonthEndDate As String)

        ' The returned script creates #Infants and #ChildAndMother. The INSERT appended below
        ' joins on #ChildAndMother, so both must run in this one batch on the same session.
        Dim sql As String = LoadChildAndMotherTableSql(closeOutDate, currentDate, nextMonthStartDate, nextMonthEndDate)

        Try
            DBHelper.BeginTrans()

            sql &= "INSERT INTO " & Qualifier & "CASELOADCOUNT( " & vbNewLine
            sql &= "PARTICIPATIONCYM, STATEWICID," & vbNewLine
            sql &= "ProgramCode, AGENCYID, ServiceSiteID, " & vbNewLine
            sql &= "WICSTATUS, PRIORITY, SUBPRIORITY," & vbNewLine
            sql &= "RPTEDTHISMONTH, RDMDTHISMONTH," & vbNewLine
            sql &= "CREATEUSERID, CREATEDTTM, AMOUNTBREASTFED)" & vbNewLine
            sql &= "SELECT DISTINCT" & vbNewLine
            sql &= "CLE.PARTICIPATIONCYM," & vbNewLine
            sql &= "CLE.STATEWICID," & vbNewLine
            sql &= "CLE.PROGRAMCODE," & vbNewLine
            sql &= "CLC.AGENCYID," & vbNewLine
            sql &= "CLC.SERVICESITEID," & vbNewLine
            sql &= "CLE.WICSTATUS," & vbNewLine
            sql &= "CLE.PRIORITY," & vbNewLine
            sql &= "CLE.SUBPRIORITY," & vbNewLine
            sql &= "'Y'," & vbNewLine
            sql &= "'Y'," & vbNewLine
            ' The user id is embedded as a quoted SQL literal, so each single quote in it is
            ' doubled.
            sql &= "'" & Replace(mUserId, "'", "''") & "'," & vbNewLine
            ' Style 101 renders today as mm/dd/yyyy with no time part, so the stored creation
            ' value carries only the run date.
            sql &= "CONVERT(VARCHAR,GetDate(),101)," & vbNewLine
            sql &= "CLE.AMOUNTBREASTFED " & vbNewLine
            sql &= "FROM CASELOADCOUNTENROLLMENT CLE " & vbNewLine
            sql &= "inner join #ChildAndMother CAM on CLE.STATEWICID = CAM.CHILDID " & vbNewLine
            ' This join pulls the mother's CASELOADCOUNT row; the month match and RptedThisMonth
            ' check below restrict it to a mother counted in the infant's own month.
            sql &= "inner join CASELOADCOUNT CLC on CAM.MOTHERID = CLC.STATEWICID " & vbNewLine
            sql &= "WHERE CLE.PARTICIPATIONCYM BETWEEN '" & closeOutDate & "' AND '" & currentDate & "'" & vbNewLine
            sql &= "                                and CLE.PARTICIPATIONCYM = CLC.PARTICIPATIONCYM " & vbNewLine
            sql &= "      AND CLE.FULLYBREASTFED = 'Y' and CLC.RptedThisMonth = 'Y'" & vbNewLine
            ' An infant already counted for that month and program code is skipped, so running the
            ' step again adds no duplicates.
            sql &= "      AND NOT EXISTS (SELECT 1 FROM CASELOADCOUNT CLC2 " & vbNewLine
            sql &= "                      WHERE CLE.STATEWICID = CLC2.STATEWICID " & vbNewLine
            sql &= "                            AND CLE.PARTICIPATIONCYM = CLC2.PARTICIPATIONCYM " & vbNewLine
            sql &= "                            AND CLE.PROGRAMCODE = CLC2.PROGRAMCODE " & vbNewLine
            sql &= "                     )" & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine

            ' Temp-table creation and the insert execute together as one batch.
            DBHelper.ExecuteNonQuery(sql)

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Any failure undoes the whole batch before the exception is passed on.
            DBHelper.RollbackTrans()

            WIC.Common.Utilities.Rethrow(ex) ' Exception is logged at the Command Line level
        Finally
            ' The connection is closed only when DBHelper reports no open transaction, so a
            ' transaction still held on it is not cut off.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds a CASELOADCOUNT row for each qualifying mother in her infant's month, under the
    ''' infant's agency and site. It then raises her enrollment amount from '4' to '5' and refreshes
    ''' initial participation, all in one transaction.
    ''' </summary>
    Private Sub InsertMothersPBFInfantsMax(ByVal closeOutDate As String, ByVal currentDate As String, ByVal nextMonthStartDate As String, ByVal nextMonthEndDate As String)

        Dim sql As String = LoadChildAndMotherTableSql(closeOutDate, currentDate, nextMonthStartDate, nextMonthEndDate)

        Try
            DBHelper.BeginTrans()

            ' #InfantInfo holds infants with amount '5' who are reported in CASELOADCOUNT for that
            ' month, keeping the infant's agency and site for the mother rows.
            sql &= " select CLCEI.STATEWICID as InfantID," & vbNewLine
            sql &= "      CLCEI.PARTICIPATIONCYM as InfantMonth," & vbNewLine
            sql &= "      CLCI.AGENCYID as InfantAgency," & vbNewLine
            sql &= "      CLCI.SERVICESITEID as InfantSite" & vbNewLine
            sql &= " into #InfantInfo" & vbNewLine
            sql &= " from CASELOADCOUNTENROLLMENT CLCEI" & vbNewLine
            sql &= " inner join CASELOADCOUNT CLCI on CLCEI.STATEWICID = CLCI.STATEWICID and" & vbNewLine
            sql &= "                                 CLCEI.PARTICIPATIONCYM = CLCI.PARTICIPATIONCYM" & vbNewLine
            sql &= " inner join MEMBER MEM on CLCEI.STATEWICID = MEM.STATEWICID" & vbNewLine
            sql &= " where CLCEI.AMOUNTBREASTFED = '5' and" & vbNewLine
            sql &= "      CLCI.RPTEDTHISMONTH = 'Y' and" & vbNewLine
            ' The inner expression turns yyyyMM into the last day of that month. For 202402 with
            ' birth date 2023-07-15, the end is 2024-02-29 and DATEDIFF counts 7 month boundaries,
            ' so the infant is kept; a birth date in August 2023 gives 6 and is dropped.
            sql &= "      datediff(month, MEM.DATEOFBIRTH, DATEADD(DAY, -1, DATEADD(month, 1, convert(datetime, convert(char(6), CLCEI.PARTICIPATIONCYM) + '01', 112)))) > 6 and" & vbNewLine
            sql &= "      CLCEI.PARTICIPATIONCYM between " & closeOutDate & " and " & currentDate & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine
            sql &= "CREATE CLUSTERED INDEX IX_InfantInfo_InfantID_InfantMonth ON #InfantInfo(InfantID, InfantMonth)" & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine
            ' Mother enrollment rows are matched to the infant by #ChildAndMother and by the same
            ' participation month, so each mother row takes that infant's agency and site.
            sql &= "SELECT DISTINCT" & vbNewLine
            sql &= "PARTICIPATIONCYM," & vbNewLine
            sql &= "CLCEM.STATEWICID AS STATEWICID," & vbNewLine
            sql &= "PROGRAMCODE," & vbNewLine
            sql &= "INFANTAGENCY AS AGENCYID," & vbNewLine
            sql &= "INFANTSITE AS SERVICESITEID," & vbNewLine
            sql &= "CLCEM.WICSTATUS AS WICSTATUS," & vbNewLine
            sql &= "PRIORITY," & vbNewLine
            sql &= "SUBPRIORITY," & vbNewLine
            sql &= "'Y' AS RPTEDTHISMONTH," & vbNewLine
            sql &= "'Y' AS RDMDTHISMONTH," & vbNewLine
            sql &= "'" & Replace(mUserId, "'", "''") & "' AS CREATEUSERID," & vbNewLine
            sql &= "CONVERT(VARCHAR,GetDate(),101) AS CREATEDTTM," & vbNewLine
            sql &= "'5' AS AMOUNTBREASTFED" & vbNewLine
            sql &= "INTO #NewMotherEntries" & vbNewLine
            sql &= "FROM CASELOADCOUNTENROLLMENT CLCEM" & vbNewLine
            sql &= "inner join #ChildAndMother CAM on CLCEM.STATEWICID = CAM.MOTHERID" & vbNewLine
            sql &= "inner join #InfantInfo INF on CAM.CHILDID = INF.InfantID and CLCEM.PARTICIPATIONCYM = INF.InfantMonth" & vbNewLine
            ' A mother already counted for that month and program code is left out of both the
            ' insert and the amount update.
            sql &= "where NOT EXISTS (SELECT 1 FROM CASELOADCOUNT CLC2" & vbNewLine
            sql &= "                  WHERE CLC2.STATEWICID = CLCEM.STATEWICID" & vbNewLine
            sql &= "                        AND CLC2.PARTICIPATIONCYM = CLCEM.PARTICIPATIONCYM" & vbNewLine
            sql &= "                        AND CLC2.PROGRAMCODE = CLCEM.PROGRAMCODE" & vbNewLine
            sql &= "                  )" & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine
            sql &= "   CREATE CLUSTERED INDEX IX_NewMotherEntries_PARTICIPATIONCYM_InfantMonth ON #NewMotherEntries(PARTICIPATIONCYM, STATEWICID)" & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine
            sql &= "INSERT INTO " & Qualifier & "CASELOADCOUNT( " & vbNewLine
            sql &= "PARTICIPATIONCYM, STATEWICID," & vbNewLine
            sql &= "ProgramCode, AGENCYID, ServiceSiteID, " & vbNewLine
            sql &= "WICSTATUS, PRIORITY, SUBPRIORITY," & vbNewLine
            sql &= "RPTEDTHISMONTH, RDMDTHISMONTH," & vbNewLine
            sql &= "CREATEUSERID, CREATEDTTM, AMOUNTBREASTFED)" & vbNewLine
            ' SELECT * depends on #NewMotherEntries having its columns in exactly the order of the
            ' insert list above.
            sql &= "SELECT * FROM #NewMotherEntries" & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine
            ' Only mother enrollment rows still at '4' are raised to '5'; rows with any other
            ' value keep it.
            sql &= "UPDATE CLCE" & vbNewLine
            sql &= "SET CLCE.AMOUNTBREASTFED = M.AMOUNTBREASTFED" & vbNewLine
            sql &= "FROM CASELOADCOUNTENROLLMENT CLCE" & vbNewLine
            sql &= "INNER JOIN #NewMotherEntries M ON CLCE.PARTICIPATIONCYM = M.PARTICIPATIONCYM AND" & vbNewLine
            sql &= "                                  CLCE.STATEWICID = M.STATEWICID" & vbNewLine
            sql &= "WHERE CLCE.AMOUNTBREASTFED = '4'" & vbNewLine
            sql &= vbNewLine
            sql &= vbNewLine

            DBHelper.ExecuteNonQuery(sql)

            ' Need to save initialparticipation data
            ' Currently using Process Control.. if the client selects to run this after closing the month, 
            ' the values in the process control table are no longer updated, therefore, need to determine 
            ' what month to create initial participation for based off of the currentMonthEndDate value
            Dim CurrentMonthEndDate As Date = Right(currentDate, 2) & "/1/" & Left(currentDate, 4)

            ' CurrentMonthEndDate is actually the first of the current month. For "202403" it is
            ' built from "03/1/2024", a text-to-date conversion that follows the current culture
            ' and reads correctly only where month comes first; the calls then pass 202401, 202402
            ' and 202403.
            SaveInitialParticipation(CurrentMonthEndDate.AddMonths(-2).ToString("yyyyMM"))    ' Two months out populated 1st
            SaveInitialParticipation(CurrentMonthEndDate.AddMonths(-1).ToString("yyyyMM"))    ' Next Month out populated 2nd
            SaveInitialParticipation(CurrentMonthEndDate.ToString("yyyyMM"))                  ' Current Month populated 3rd

            ' This commit also covers the three procedure calls, because SaveInitialParticipation
            ' sees the open transaction and joins it instead of committing on its own.
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()

            WIC.Common.Utilities.Rethrow(ex) ' Exception is logged at the Command Line level
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Returns SQL text only and executes nothing. Callers append their own statements after it and
    ''' run everything as one batch, since the # tables it creates live only in that session.
    ''' </summary>
    Private Function LoadChildAndMotherTableSql(ByVal closeOutDate As String, ByVal currentDate As String, ByVal nextMonthStartDate As String, ByVal nextMonthEndDate As String) As String

        Dim sql As String = String.Empty

        ' #Infants starts with every distinct infant enrolled in the range, flagged 'N', minus the
        ' two pregnancy-linked cases excluded below.
        sql &= "select distinct cl.STATEWICID, 'N' PREG_FBF_INFANT_LESS_6_MONTHS" & vbNewLine
        sql &= "into #Infants" & vbNewLine
        sql &= "from CASELOADCOUNTENROLLMENT cl" & vbNewLine
        sql &= "where cl.WICSTATUS = '" & WicStatusCode.Infant & "' and" & vbNewLine
        sql &= "      cl.PARTICIPATIONCYM between " & closeOutDate & " and " & currentDate & vbNewLine
        ' First exclusion: the household has a pregnant member whose pregnancy record shows
        ' current, verified breastfeeding with BFAMTDURINGPREG 1, and the infant is at least six
        ' months old.
        sql &= "  AND NOT EXISTS (SELECT 1" & vbNewLine
        sql &= "                    FROM PREGNANCY p" & vbNewLine
        sql &= "                    JOIN MEMBER mm ON p.STATEWICID = mm.STATEWICID" & vbNewLine
        sql &= "                     AND mm.WICSTATUS = 'P'" & vbNewLine
        sql &= "                    JOIN MEMBER mc ON mm.HOUSEHOLDID = mc.HOUSEHOLDID" & vbNewLine
        sql &= "                     AND mc.WICSTATUS = 'I'" & vbNewLine
        sql &= "                   WHERE p.ISCURRENTLYBREASTFEEDINGINFANT = 'Y'" & vbNewLine
        sql &= "                     AND p.BFAMTDURINGPREG = 1" & vbNewLine
        sql &= "                     AND p.BFVERIFIEDPREGNANCY IS NOT NULL" & vbNewLine
        ' Age is measured from today's date, not from the report month.
        sql &= "                     AND mc.DATEOFBIRTH <= DateAdd(month, -6, getdate())" & vbNewLine
        sql &= "                     AND cl.STATEWICID = mc.STATEWICID)" & vbNewLine
        ' Second exclusion: the same pregnancy case with an infant under six months, where the
        ' pregnant member has a FOODINSTRUMENTSET row but none dated in the report range.
        sql &= "  AND NOT EXISTS (SELECT 1" & vbNewLine
        sql &= "                    FROM PREGNANCY p" & vbNewLine
        sql &= "                    JOIN MEMBER mm ON p.STATEWICID = mm.STATEWICID" & vbNewLine
        sql &= "                     AND mm.WICSTATUS = 'P'" & vbNewLine
        sql &= "                    JOIN MEMBER mc ON mm.HOUSEHOLDID = mc.HOUSEHOLDID" & vbNewLine
        sql &= "                     AND mc.WICSTATUS = 'I'" & vbNewLine
        sql &= "                    JOIN FOODINSTRUMENTSET f ON p.STATEWICID = f.STATEWICID" & vbNewLine
        sql &= "                   WHERE p.ISCURRENTLYBREASTFEEDINGINFANT = 'Y'" & vbNewLine
        sql &= "                     AND p.BFAMTDURINGPREG = 1" & vbNewLine
        sql &= "                     AND p.BFVERIFIEDPREGNANCY IS NOT NULL" & vbNewLine
        sql &= "                     AND mc.dateofbirth > DateAdd(month, -6, getdate())" & vbNewLine
        sql &= "                     AND cl.STATEWICID = mc.STATEWICID" & vbNewLine
        sql &= "                     AND NOT EXISTS (SELECT 1" & vbNewLine
        sql &= "                                       FROM FOODINSTRUMENTSET f " & vbNewLine
        sql &= "                                      WHERE f.PARTICIPATIONDATE between " & closeOutDate & " and " & currentDate & vbNewLine
        sql &= "                                        AND f.PARTICIPATIONDATE IS NOT NULL" & vbNewLine
        sql &= "                                        AND p.STATEWICID = f.STATEWICID ))" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        sql &= "   CREATE CLUSTERED INDEX IX_infants_StateWicID ON #infants(STATEWICID)" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        ' The remaining under-six-month infants in that pregnancy case, whose pregnant member does
        ' have food instrument participation in the range, are flagged 'Y' for pairing with her
        ' below.
        sql &= "      UPDATE #Infants" & vbNewLine
        sql &= "      SET PREG_FBF_INFANT_LESS_6_MONTHS = 'Y'" & vbNewLine
        sql &= "      WHERE EXISTS (SELECT 1" & vbNewLine
        sql &= "                      FROM PREGNANCY p" & vbNewLine
        sql &= "                      JOIN MEMBER mm ON p.STATEWICID = mm.STATEWICID" & vbNewLine
        sql &= "                       AND mm.WICSTATUS = 'P'" & vbNewLine
        sql &= "                      JOIN MEMBER mc ON mm.HOUSEHOLDID = mc.HOUSEHOLDID" & vbNewLine
        sql &= "                       AND mc.WICSTATUS = 'I'" & vbNewLine
        sql &= "                      JOIN FOODINSTRUMENTSET f ON p.STATEWICID = f.STATEWICID" & vbNewLine
        sql &= "                     WHERE p.ISCURRENTLYBREASTFEEDINGINFANT = 'Y'" & vbNewLine
        sql &= "                       AND p.BFAMTDURINGPREG = 1" & vbNewLine
        sql &= "                       AND p.BFVERIFIEDPREGNANCY IS NOT NULL" & vbNewLine
        sql &= "                       AND mc.dateofbirth > DateAdd(month, -6, getdate())" & vbNewLine
        sql &= "                       AND #infants.STATEWICID = mc.STATEWICID" & vbNewLine
        sql &= "                       AND EXISTS (SELECT 1" & vbNewLine
        sql &= "                                     FROM FOODINSTRUMENTSET f " & vbNewLine
        sql &= "                                    WHERE f.PARTICIPATIONDATE between " & closeOutDate & " and " & currentDate & vbNewLine
        sql &= "                                      AND f.PARTICIPATIONDATE IS NOT NULL" & vbNewLine
        sql &= "                                      AND p.STATEWICID = f.STATEWICID ))" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        ' Pairs come from three sources joined by UNION plus DISTINCT, so a child-mother pair
        ' found more than once appears once.
        sql &= "select distinct CHILDANDMOTHER.CHILDID, CHILDANDMOTHER.MOTHERID" & vbNewLine
        sql &= "into #ChildAndMother" & vbNewLine
        sql &= "from" & vbNewLine
        sql &= "(" & vbNewLine
        ' Source one: the mother recorded directly on the CHILD row.
        sql &= " select i.STATEWICID as CHILDID, MOTHERSTATEWICID as MOTHERID" & vbNewLine
        sql &= " from #Infants i" & vbNewLine
        sql &= " inner join CHILD c on i.STATEWICID = c.STATEWICID" & vbNewLine
        sql &= " where MOTHERSTATEWICID is not null" & vbNewLine
        sql &= " union" & vbNewLine
        ' Source two: only flagged infants, paired with every pregnant member of the same
        ' household.
        sql &= "   select i.STATEWICID as CHILDID, mm.STATEWICID as MOTHERID" & vbNewLine
        sql &= "   from #Infants i" & vbNewLine
        sql &= "   JOIN MEMBER mc ON i.STATEWICID = mc.STATEWICID" & vbNewLine
        sql &= "    AND mc.WICSTATUS = 'I'" & vbNewLine
        sql &= "   JOIN MEMBER mm ON mc.HOUSEHOLDID = mm.HOUSEHOLDID" & vbNewLine
        sql &= "    AND mm.WICSTATUS = 'P'" & vbNewLine
        sql &= "   where i.PREG_FBF_INFANT_LESS_6_MONTHS = 'Y'" & vbNewLine
        sql &= " union" & vbNewLine
        ' Source three: the postpartum record's mother, but only while she holds a certification
        ' that overlaps the next month.
        sql &= " select i.STATEWICID AS CHILDID, MOTHERID" & vbNewLine
        sql &= " from #Infants i" & vbNewLine
        sql &= " inner join POSTPARTUMINFANT ppi on i.STATEWICID = ppi.STATEWICID" & vbNewLine
        sql &= " inner join (" & vbNewLine
        ' Grouping collapses several certifications for one mother and postpartum id into a single
        ' row. With next month April 2024, a certification effective in January and ending
        ' 2024-06-30 qualifies; one ending 2024-03-31 does not.
        sql &= "             select STATEWICID as MOTHERID, POSTPARTUMID, MAX(CERTEFFECTIVEDATE) as MAXEFFDATE," & vbNewLine
        sql &= "             MAX(CERTENDDATE) as MAXENDDATE" & vbNewLine
        sql &= "             from CERTCONTACT" & vbNewLine
        sql &= "             where CERTEFFECTIVEDATE is not null and CERTEFFECTIVEDATE < '" & nextMonthEndDate & "'" & vbNewLine
        sql &= "             and CERTENDDATE >= '" & nextMonthStartDate & "'" & vbNewLine
        ' A missing termination date is replaced by the next-month start, so it passes the check.
        sql &= "             and ISNULL(CERTTERMDATE, '" & nextMonthStartDate & "') >= '" & nextMonthStartDate & "'" & vbNewLine
        sql &= "             group by STATEWICID, POSTPARTUMID" & vbNewLine
        sql &= "            ) cc on ppi.POSTPARTUMID = cc.POSTPARTUMID" & vbNewLine
        sql &= ") CHILDANDMOTHER" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        sql &= "   CREATE CLUSTERED INDEX IX_ChildAndMother_ChildID_MotherID ON #ChildAndMother(CHILDID, MOTHERID)" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine

        Return sql

    End Function

    ''' <summary>
    ''' Runs the initial-participation procedure for one yyyyMM month, joining an open DBHelper
    ''' transaction if there is one and otherwise opening and committing its own.
    ''' </summary>
    Public Sub SaveInitialParticipation(ByVal participationDate As String)
        Using cmd As New SqlCommand("dbo.uspCaseloadCountInitialParticipationSave")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 600
            ' The yyyyMM string is sent as an Int parameter and converted when the command runs.
            cmd.Parameters.Add("@pParticipationCYM", SqlDbType.Int).Value = participationDate
            cmd.Parameters.Add("@pModifyUserID", SqlDbType.VarChar).Value = WIC.Common.Utilities.GetModifyUserID()

            ' A SqlCommand on a connection with a pending local transaction must have that
            ' transaction set. Here commit and rollback are left to the caller.
            If DBHelper.inTransaction Then
                cmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
                DBUtil.ExecuteNonQuery(cmd, CType(DBHelper.DatabaseConnection, SqlConnection))
                Return
            End If

            ' With no open transaction the call stands alone and commits immediately after the
            ' procedure returns.
            cmd.Transaction = CType(DBHelper.BeginTrans(), SqlTransaction)
            DBUtil.ExecuteNonQuery(cmd, CType(DBHelper.DatabaseConnection, SqlConnection))
            DBHelper.CommitTrans()
        End Using
    End Sub

End Class
