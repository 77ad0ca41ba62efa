' Builds the rows and parameters for a participant processing statistics report: twelve monthly
' counts and percentages, October through September of a federal year, per service site, per
' agency or for the whole state. GetReportData first fixes the date window, then creates a per-run
' scaffold table holding twenty sort-code rows for each non-hidden agency plus twenty 'ZZZ' rows.
' InsertRecords then runs four SQL builders, Q1 to Q4, in that order for each grouping level, all
' writing into one per-run results table. The first Q1 pass creates that table with SELECT INTO
' and so fixes its column order; Q2, Q3 and Q4 append with INSERT INTO and no column list.
' GetDataSet copies the results into a typed table for the report, and GetReportData's Finally
' block drops both work tables.
Imports System
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Reporting


Public Class ParticipantProcessingStats
    Inherits CaseLoadReportBase

    Const msMOD_NAME As String = "RPTParticipant_Stats"
    ''' <summary>
    ''' File name of the report layout; GetDataSet stores it in mReportData.ReportName.
    ''' </summary>
    Const msREPORT_PARTIC_STATS As String = "ParticProcessingStatistics.rpt"
    Const msQRY_PARTIC_STATS As String = "QRY_PARTIC_STATS"
    Const msQRY_PROCESS_CONTROL As String = "QRY_PROCESS_CONTROL"
    Const msQRY_INSERT_SORTCODES As String = "QRY_INSERT_SORTCODES"
    ''' <summary>
    ''' Suffixes added to the abbreviated month names to form column names such as OctCnt and
    ''' OctPct. The builders and GetDataSet's fixed schema must produce the same spelling, or
    ''' GetDataSet's copy by column name fails.
    ''' </summary>
    Const msCNT As String = "Cnt"
    Const msPCT As String = "Pct"

    Dim msPrinter As String
    Dim miReportDest As Integer
    Dim msReportLocation As String
    Dim miQCtr As Integer
    ''' <summary>
    ''' Full name of the per-run results table. The first InsertRecords_Q1 pass creates it, every
    ''' later query appends to it, and GetDataSet reads it back.
    ''' </summary>
    Dim msTempTable As String
    ''' <summary>
    ''' Per-run scaffold table built by Insert_SortCode_Records. Every query joins to it as alias T,
    ''' so each expected agency and sort-code row exists even when no caseload data matches it.
    ''' </summary>
    Dim msTempTable2 As String
    ''' <summary>
    ''' CCYYMM of the current month. In month-end mode it comes from process control; from the menu
    ''' it is the chosen month. Q4 uses it as the upper end of the wait-list range, and
    ''' CreateReportParameters blanks the status heading of every month after it.
    ''' </summary>
    Dim msCurr_CCYYMM As String
    Dim msFedStartDate As String
    Dim msFedStopDate As String
    ''' <summary>
    ''' CCYYMM of the federal year start. Q4 uses it as the lower range bound, and
    ''' CreateReportParameters takes the year shown in each month heading from its characters 1-4
    ''' and 3-4.
    ''' </summary>
    Dim msFedStart_CCYYMM As String
    ''' <summary>
    ''' Close-out, current issue and prior 30-day months as CCYYMM numbers. Q3 stops computing
    ''' percentages after the close-out month, and Q1 zeroes the unused percentage in the issue
    ''' month and the 30-day month.
    ''' </summary>
    Dim mlCO_CCYYMM As Long
    Dim mlISSD_CCYYMM As Long
    Dim ml30DY_CCYYMM As Long
    Dim mbInvokedByMonthEnd As Boolean
    Dim msAgency As String
    Dim msServiceSite As String
    Dim msReportBy As String
    Dim msSelectedCCYYMM As String
    ''' <summary>
    ''' Month-end date held as a string. The builders convert it with CDate, Month and Year, so it
    ''' must parse as a date in the current culture.
    ''' </summary>
    Dim msMonthEndDate As String
    Dim msReportType As String
    Dim mSelectedAgencyId As String
    Dim mSelectedServiceSiteId As String
    ''' <summary>
    ''' Created once with each instance. GetReportData fills it with parameters and the data set and
    ''' returns it to the caller.
    ''' </summary>
    Dim mReportData As ReportData = New ReportData
    Dim msMonthEndCODate As String
    ''' <summary>
    ''' Grouping level of the query being built. Every builder reads it to choose key columns,
    ''' joins, filters and GROUP BY, and InsertRecords advances it between passes.
    ''' </summary>
    Dim miReportBy As enReportOrder
    ''' <summary>
    ''' The members take the default values 0 to 3 in this order. InsertRecords reaches each next
    ''' level by adding 1, so reordering the members changes which levels run.
    ''' </summary>
    Private Enum enReportOrder
        roClinic    ' Sort by the selected site ID, then the selected agency.
        roAgency    ' Sort by selected agency, then by all site IDs.
        roState     ' Do not filter by site ID or agency.  Sort by agency, site ID.
        roAll
    End Enum

    ''' <summary>
    ''' Agency filter that the builders apply when it is non-empty. At clinic level it also travels
    ''' with the site filter, because site IDs are always matched together with an agency.
    ''' </summary>
    Public Property SelectedAgencyId As String
        Get
            Return mSelectedAgencyId
        End Get
        Set(ByVal Value As String)
            mSelectedAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Site filter that applies only at clinic level. When it is set, the subqueries also add an
    ''' agency test on SelectedAgencyId, so the two values together select one site.
    ''' </summary>
    Public Property SelectedServiceSiteId As String
        Get
            Return mSelectedServiceSiteId
        End Get
        Set(ByVal Value As String)
            mSelectedServiceSiteId = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole report: resolves the date window, builds both work tables, then fills and
    ''' returns ReportData. The Finally block drops the work tables and closes the connection
    ''' whether or not a step fails.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Try

            PopulateDateValues()
            ' These three CCYYMM values come from process control in both modes; only the current
            ' month and the federal range depend on how the report was invoked.
            mlCO_CCYYMM = CType(mProcessControl.CloseMonthEndDateYYYYMM, Long)
            mlISSD_CCYYMM = CType(mProcessControl.CurrentMonthEndDateYYYYMM, Long)
            ml30DY_CCYYMM = CType(mProcessControl.PriorMonthEndDateYYYYMM, Long)

            msMonthEndCODate = CType(mProcessControl.CloseMonthEndDate, String)

            ' A month-end close-out run takes every date, including the federal year bounds, from
            ' process control.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                '
                ' Report was generated from month/year end close-out
                '
                msMonthEndDate = CType(mMonthEndDate, String)
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = CType(mProcessControl.FederalCurrentYearStartDate, String)
                msFedStopDate = CType(mProcessControl.FederalCurrentYearStopDate, String)
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
            Else
                '
                ' Report was generated from the Report Menu
                '
                msMonthEndDate = CType(mMonthEndDate, String)
                ' A menu run reports on the chosen year-month, so the federal start and stop are
                ' derived from that month rather than taken from the current federal year.
                msCurr_CCYYMM = mSelectedYearMonth
                msFedStartDate = DetermineFedStartDate(CType(mProcessControl.FederalCurrentYearStartDate, String), _
                                mSelectedYearMonth)
                msFedStopDate = DetermineFedStopDate(CType(mProcessControl.FederalCurrentYearStopDate, String), _
                                    mSelectedYearMonth)
                msFedStart_CCYYMM = DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
            End If

            ' Case030 and Case031 are dbo tables, so they survive the connection close after each
            ' step. Each run has its own two tables, dropped when the run ends.
            msTempTable2 = "DBO.Case030_" & Guid.NewGuid().ToString("N")

            If Len(msTempTable2) > 0 Then

                ' The scaffold must exist before any builder runs, since every query joins to it
                ' as T. The GUID in N format is 32 hex digits without hyphens, so the table name
                ' needs no bracket quoting in the generated SQL.
                Insert_SortCode_Records()

                ' Case031 is created by the first Q1 pass.
                msTempTable = "dbo.Case031_" & Guid.NewGuid().ToString("N")
                If Len(msTempTable) Then

                    ' Fills the results table; it must complete before GetDataSet reads that
                    ' table.
                    InsertRecords()

                    mReportData.SetReportParameters(CreateReportParameters())
                    mReportData.SetReportData(GetDataSet())
                    Return mReportData
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
                '
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            ' The DBO. and dbo. prefixes are stripped before DropTable. Replace compares
            ' case-sensitively by default, so each name is stripped using the case it was built
            ' with. A name still Nothing after an early failure compares equal to "" in Visual
            ' Basic, so no drop is attempted for it.
            If msTempTable2 <> "" Then DropTable(Trim(Replace(msTempTable2, "DBO.", "")))
            If msTempTable <> "" Then DropTable(Trim(Replace(msTempTable, "dbo.", "")))
            ' The connection is closed only outside a transaction, which leaves a caller's
            ' transaction connection open.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs the four builders once for each grouping level. With the All report order it makes
    ''' three passes, clinic, agency and state, all into one results table; otherwise it makes one
    ''' pass at the level cast from ReportBy. The pass number goes only to Q1, which uses SELECT
    ''' INTO on pass 1 and INSERT INTO afterwards. Example: All gives pass 1 roClinic, pass 2
    ''' roAgency and pass 3 roState, twelve statements in total.
    ''' </summary>
    Private Function InsertRecords() As Integer

        Dim i As Integer
        Dim iLoopCount As Integer

        If ReportBy = StateOfficeReportEnum.All Then
            miReportBy = enReportOrder.roClinic
            iLoopCount = 3
        Else
            iLoopCount = 1
            ' The cast keeps ReportBy's numeric value, so it selects the enReportOrder member with
            ' the same number.
            miReportBy = CType(ReportBy, enReportOrder)
        End If

        For i = 1 To iLoopCount

            InsertRecords_Q1(i)
            InsertRecords_Q2()
            InsertRecords_Q3()
            InsertRecords_Q4()

            ' Moves to the next level for the next pass. After the last pass the value is left one
            ' past the last level used.
            miReportBy = CType(miReportBy + 1, enReportOrder)

        Next

    End Function


    ''' <summary>
    ''' Builds the scaffold table in one statement. Twenty SELECTs from non-hidden Agency rows are
    ''' joined by UNION ALL, one per sort code AA to TT, with INTO on the first. Twenty constant
    ''' rows follow with AgencyID 'ZZZ' and Name ' ' for state-level totals. The result holds twenty
    ''' rows for each agency plus twenty 'ZZZ' rows, and each builder keeps only the codes it fills.
    ''' </summary>
    Private Function Insert_SortCode_Records() As Integer

        Try

            Dim sArray(20) As String
            Dim iPtr As Integer
            Dim l As Integer
            Dim sSQL As String
            Dim sSortCode As String

            ' Fixed-width list: each code is two letters followed by a comma, so code n starts at
            ' position 3n-2.
            sSortCode = "AA,BB,CC,DD,EE,FF,GG,HH,II,JJ,KK,LL,MM,NN,OO,PP,QQ,RR,SS,TT,"

            iPtr = 1

            sSQL = ""

            For l = 1 To 20
                sSQL = sSQL & "SELECT AgencyID," & vbCrLf

                ' Finds the next comma at or after iPtr and takes the two characters before it.
                ' Example: iPtr 1 finds the comma at 3 and yields AA; iPtr 4 finds the comma at 6
                ' and yields BB. The step of 3 below keeps the pointer aligned with the list.
                sSQL = sSQL & "       '" & Mid(sSortCode, InStr(iPtr, sSortCode, ",") - 2, 2) & "' AS SortCD," & vbCrLf

                iPtr = iPtr + 3

                sSQL = sSQL & "       Name" & vbCrLf

                If l = 1 Then

                    ' INTO goes only in the first SELECT of the union, so the whole union becomes
                    ' the new table.
                    sSQL = sSQL & "INTO   " & msTempTable2 & vbCrLf

                End If

                sSQL = sSQL & "FROM   Agency" & vbCrLf
                sSQL = sSQL & "WHERE  HiddenAgency = 'N'" & vbCrLf & vbCrLf

                ' Every agency SELECT is followed by UNION ALL, because the 'ZZZ' SELECTs always
                ' come next.
                sSQL = sSQL & "  UNION ALL " & vbCrLf & vbCrLf

            Next

            ' The pointer is reset so the 'ZZZ' rows get the same twenty codes, starting from the
            ' beginning of the list.
            iPtr = 1

            For l = 1 To 20

                ' 'ZZZ' marks state-level rows. It is three characters long, which fits the
                ' three-character AgencyId and SvcSiteId columns built in GetDataSet.
                sSQL = sSQL & "SELECT 'ZZZ' AS AgencyID," & vbCrLf

                sSQL = sSQL & "       '" & Mid(sSortCode, InStr(iPtr, sSortCode, ",") - 2, 2) & "' AS SortCD," & vbCrLf

                iPtr = iPtr + 3

                sSQL = sSQL & "       ' ' AS Name" & vbCrLf

                ' Only the twentieth SELECT gets no trailing UNION ALL, which ends the statement.
                sSQL = sSQL & IIf(l = 20, "", vbCrLf & "  UNION ALL ") & vbCrLf

            Next

            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As System.Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Adds rows with sort codes AA, BB, CC and TT for one grouping level. The scaffold T supplies
    ''' one row per key and code, and four LEFT JOINed subqueries aliased AA, BB, CC and TT supply
    ''' monthly counts from rows flagged reported, redeemed, enrolled and holding unused FIs. The
    ''' outer query turns those counts into percentages. On pass 1 it creates the results table, so
    ''' its select list fixes the 31-column layout that Q2 to Q4 and GetDataSet depend on.
    ''' </summary>
    Private Function InsertRecords_Q1(ByVal iCurrentLoop As Integer) As Integer

        Try

            Dim sSQL As String = String.Empty
            Dim sMonth(12) As String
            Dim sSortCode(4) As String
            Dim sFedStart_YYYYMM As String
            Dim sFedStart_MM As String
            Dim sFedStop_MM As String
            Dim sMonthEnd_MM As String
            Dim i As Integer
            Dim iNumberOfJoins As Integer
            Dim sFedStart As String
            Dim bUseIssueMonth30Days As Boolean
            Dim iArrayPtr As Integer
            Dim j As Integer

            Try

                ' The issue-month and 30-day zeroing further down applies only while the month-end
                ' date lies inside the current federal year.
                bUseIssueMonth30Days = True

                If CDate(msMonthEndDate) < mProcessControl.FederalCurrentYearStartDate Or _
                           CDate(msMonthEndDate) > mProcessControl.FederalCurrentYearStopDate Then
                    bUseIssueMonth30Days = False
                End If

                ' sMonth holds federal-year order: indexes 1-3 are Oct, Nov and Dec, and 4-12 are
                ' Jan to Sep. The resulting column names match GetDataSet's fixed names only when
                ' MonthName returns English abbreviations.
                For i = 1 To 3

                    sMonth(i) = MonthName(i + 9, True)

                Next

                For i = 4 To 12

                    sMonth(i) = MonthName((i - 3), True)

                Next
                sSortCode(1) = "AA"
                sSortCode(2) = "BB"
                sSortCode(3) = "CC"
                sSortCode(4) = "TT"

                iNumberOfJoins = 4

                ' Passes after the first append; on pass 1 the INTO clause further down creates
                ' the table instead.
                If iCurrentLoop > 1 Then

                    sSQL = sSQL & "INSERT INTO " & msTempTable & vbCrLf

                End If

                sSQL = sSQL & "SELECT   M.AgencyID," & vbCrLf
                sSQL = sSQL & "         M.AgencyName," & vbCrLf
                sSQL = sSQL & "         M.SvcSiteID, M.SvcSiteName," & vbCrLf
                sSQL = sSQL & "         M.SortCode," & vbCrLf

                ' This column order becomes the results table's layout: four key columns,
                ' SortCode, twelve counts, AvgCnt, twelve percentages and AvgPct. Every query
                ' writes the averages as 0.
                For i = 1 To 12

                    sSQL = sSQL & "         ISNULL(M." & sMonth(i) & msCNT & ",0.0) AS " & sMonth(i) & msCNT & "," & vbCrLf

                    If i = 12 Then

                        sSQL = sSQL & "         0                    AS AvgCnt," & vbCrLf

                    End If

                Next

                For i = 1 To 12

                    sSQL = sSQL & "         M." & sMonth(i) & msPCT & "," & vbCrLf

                    If i = 12 Then

                        sSQL = sSQL & "         0 AS AvgPct" & vbCrLf

                    End If

                Next

                ' SELECT INTO must sit between the select list and FROM, which is why it is
                ' emitted here rather than at the top.
                If iCurrentLoop = 1 Then

                    sSQL = sSQL & "INTO     " & msTempTable & vbCrLf

                End If

                '
                ' FROM
                '
                sSQL = sSQL & "FROM     "

                sSQL = sSQL & "(SELECT    "

                ' Key columns by level: clinic keeps the real agency and site, agency puts 'ZZZ'
                ' in the site, and state puts 'ZZZ' in both. This keeps the rows of all three
                ' levels distinct in the one results table.
                Select Case miReportBy

                    Case enReportOrder.roClinic

                        sSQL = sSQL & "T.AgencyID," & vbCrLf
                        sSQL = sSQL & Space(20) & "T.Name              AS AgencyName," & vbCrLf
                        sSQL = sSQL & Space(20) & "S.ServiceSiteID     AS SvcSiteID," & vbCrLf
                        sSQL = sSQL & Space(20) & "S.ServiceSiteName   AS SvcSiteName," & vbCrLf

                    Case enReportOrder.roAgency

                        sSQL = sSQL & "T.AgencyID," & vbCrLf
                        sSQL = sSQL & Space(20) & "T.Name              AS AgencyName," & vbCrLf
                        sSQL = sSQL & Space(20) & "'ZZZ'               AS SvcSiteID," & vbCrLf
                        sSQL = sSQL & Space(20) & "' '                 AS SvcSiteName," & vbCrLf

                    Case Else

                        sSQL = sSQL & "'ZZZ'               AS AgencyID," & vbCrLf
                        sSQL = sSQL & Space(20) & "' '                 AS AgencyName," & vbCrLf
                        sSQL = sSQL & Space(20) & "'ZZZ'               AS SvcSiteID," & vbCrLf
                        sSQL = sSQL & Space(20) & "' '                 AS SvcSiteName," & vbCrLf

                End Select

                sSQL = sSQL & Space(20) & "T.SortCD            AS SortCode," & vbCrLf

                ' Only the TT row carries a count, the unused-FI count. AA, BB and CC rows get 0
                ' counts and carry only percentages.
                For i = 1 To 12

                    sSQL = sSQL & Space(20) & "CASE WHEN (T.SortCD = 'TT') THEN ISNULL(TT." & sMonth(i) & "Cnt, 0) " & _
                                                                            "ELSE 0 END AS " & sMonth(i) & msCNT & "," & vbCrLf

                Next

                ' Each percentage divides two subquery counts for the same month, rounds to one
                ' decimal, and is 0 when the divisor is 0 or missing. AA row is AA over CC, BB row
                ' is BB over CC, CC row is BB over AA, and TT row is TT over AA. Example: AA 45
                ' and CC 60 give the AA row 4500.0/60 = 75.0; BB 30 over AA 45 gives the CC row
                ' 66.7.
                For i = 1 To 12

                    sSQL = sSQL & Space(20) & "CASE WHEN (T.SortCD = 'AA' AND ISNULL(CC." & sMonth(i) & "Cnt, 0) > 0) THEN " & _
                                                                            "ROUND(((ISNULL(AA." & sMonth(i) & "Cnt, 0.0)) * 100.0) / " & _
                                                                            "ISNULL(CC." & sMonth(i) & "Cnt, 0.0), 1)" & vbCrLf
                    sSQL = sSQL & Space(20) & "     WHEN (T.SortCD = 'BB' AND ISNULL(CC." & sMonth(i) & "Cnt, 0) > 0) THEN " & _
                                                                            "ROUND(((ISNULL(BB." & sMonth(i) & "Cnt, 0.0)) * 100.0) / " & _
                                                                            "ISNULL(CC." & sMonth(i) & "Cnt, 0.0), 1)" & vbCrLf
                    sSQL = sSQL & Space(20) & "     WHEN (T.SortCD = 'CC' AND ISNULL(AA." & sMonth(i) & "Cnt, 0) > 0) THEN " & _
                                                                            "ROUND(((ISNULL(BB." & sMonth(i) & "Cnt, 0.0)) * 100.0) / " & _
                                                                            "ISNULL(AA." & sMonth(i) & "Cnt, 0.0), 1)" & vbCrLf
                    sSQL = sSQL & Space(20) & "     WHEN (T.SortCD = 'TT' AND ISNULL(AA." & sMonth(i) & "Cnt, 0) > 0) THEN "

                    ' When zeroing is enabled, the unused percentage is set to 0 for the month
                    ' named by the last two digits of the 30-day or issue CCYYMM. Example: a value
                    ' ending in 02 gives month 2, Feb, so the TT row's Feb percentage is 0.
                    If bUseIssueMonth30Days And _
                          (MonthName(CInt(Microsoft.VisualBasic.Right(CStr(ml30DY_CCYYMM), 2)), True) = sMonth(i) Or _
                           MonthName(CInt(Microsoft.VisualBasic.Right(CStr(mlISSD_CCYYMM), 2)), True) = sMonth(i)) Then

                        sSQL = sSQL & "0" & vbCrLf

                    Else

                        sSQL = sSQL & "ROUND(((ISNULL(TT." & sMonth(i) & "Cnt, 0.0)) * 100.0) / " & _
                                                                            "ISNULL(AA." & sMonth(i) & "Cnt, 0.0), 1)" & vbCrLf

                    End If

                    sSQL = sSQL & Space(20) & "     ELSE 0" & vbCrLf

                    ' The twelfth percentage omits the comma because the select list ends here.
                    sSQL = sSQL & Space(20) & "END                 AS " & sMonth(i) & msPCT & IIf(i = 12, "", ",") & vbCrLf

                Next

                ' At clinic level the scaffold is cross-joined with ServiceSite. The outer WHERE
                ' S.AgencyID = T.AgencyID then pairs each agency's codes with that agency's own
                ' sites.
                sSQL = sSQL & Space(10) & "FROM      "
                Select Case miReportBy
                    Case enReportOrder.roClinic
                        sSQL = sSQL & msTempTable2 & " T," & vbCrLf
                        sSQL = sSQL & Space(20) & "ServiceSite S" & vbCrLf
                    Case Else
                        sSQL = sSQL & msTempTable2 & " T" & vbCrLf
                End Select

                sSQL = sSQL & Space(20) & "/* The subquery Alias corresponds to the Crystal Report sort code */" & vbCrLf
                sSQL = sSQL & Space(20) & "/* AA - Reported, BB - Redeemed, CC - Redeemed Percentage, TT - Unused Percentage */" & vbCrLf

                ' Subquery i is aliased sSortCode(i). So AA counts rows reported this month, BB
                ' rows redeemed, CC rows enrolled, and TT rows with unused FIs; the CASE
                ' expressions above refer to these aliases.
                For i = 1 To iNumberOfJoins

                    sSQL = sSQL & Space(10) & "LEFT JOIN (SELECT   "
                    Select Case miReportBy
                        Case enReportOrder.roClinic
                            sSQL = sSQL & "C.AgencyID, C.ServiceSiteID AS SvcSiteID," & vbCrLf
                        Case enReportOrder.roAgency
                            sSQL = sSQL & "C.AgencyID, 'ZZZ' AS SvcSiteID, " & vbCrLf
                        Case Else
                            sSQL = sSQL & "'ZZZ' AS AgencyID, 'ZZZ' AS SvcSiteID," & vbCrLf
                    End Select
                    sSQL = sSQL & Space(30) & "'" & sSortCode(i) & "' AS SortCode," & vbCrLf

                    iArrayPtr = 0
                    ' Each month column counts rows whose ParticipationCYM equals that federal
                    ' month as CCYYMM. Oct to Dec use the federal start year and Jan to Sep the
                    ' following year. Example: a federal start in year Y gives Y*100+10 for j = 1
                    ' and (Y+1)*100+1 for j = 4.
                    For j = 1 To 12

                        If j <= 3 Then

                            sFedStart = CStr(Year(msFedStartDate)).PadLeft(4, "0"c) & (j + 9).ToString.PadLeft(2, "0"c)

                        Else

                            sFedStart = CStr(Year(DateAdd(DateInterval.Year, 1, CDate(msFedStartDate)))).PadLeft(4, "0"c) & _
                                            (j - 3).ToString.PadLeft(2, "0"c)

                        End If
                        sSQL = sSQL & Space(30) & "SUM(CASE WHEN (C.ParticipationCYM = " & sFedStart & ") " & _
                                            "THEN 1 ELSE 0 END) AS " & sMonth(j) & msCNT & _
                                            IIf(j = 12, "", ",") & vbCrLf

                    Next

                    sSQL = sSQL & Space(21) & "FROM     "

                    ' Only the enrolled subquery reads CaseloadCountEnrollment; the other three
                    ' read CaseLoadCount.
                    If i = 3 Then

                        sSQL = sSQL & "CaseloadCountEnrollment C" & vbCrLf

                    Else

                        sSQL = sSQL & "CaseLoadCount C" & vbCrLf
                    End If
                    sSQL = sSQL & Space(21) & "JOIN AGENCY A ON C.AGENCYID= A.AGENCYID AND A.HIDDENAGENCY='N'    "

                    sSQL = sSQL & Space(21) & "WHERE    "

                    sFedStart_MM = CStr(Month(msFedStartDate))
                    sFedStart_MM = sFedStart_MM.PadLeft(2, "0"c)
                    sMonthEnd_MM = CStr(Month(msMonthEndDate))
                    sMonthEnd_MM = sMonthEnd_MM.PadLeft(2, "0"c)

                    ' The range runs from the federal start month to the close-out month, so
                    ' months after close-out get no counts in this query.
                    sSQL = sSQL & "C.ParticipationCYM  BETWEEN " & CStr(Year(msFedStartDate)) & sFedStart_MM & " AND " & _
                                        mCloseOutMothCCYYMM & vbCrLf

                    Select Case i

                        Case 1

                            sSQL = sSQL & Space(21) & "AND      C.RptedThisMonth    = 'Y'" & vbCrLf

                        Case 2

                            sSQL = sSQL & Space(21) & "AND      C.RdmdThisMonth     = 'Y'" & vbCrLf

                        Case 3

                            sSQL = sSQL & Space(21) & "AND      C.EnrolledThisMonth = 'Y'" & vbCrLf

                        Case 4

                            ' Unused FIs - Anyone who has more issued FI than Void, Presented, etc
                            sSQL = sSQL & Space(21) & "AND      (C.CountFIIssued - C.CountFIPresented - CountFIVoided) > 0" & vbCrLf

                    End Select

                    '
                    ' PAIDNISS logic brought over from Ad Hoc.
                    '
                    If i <> 3 Then

                        ' These two filters apply only to the CaseLoadCount subqueries, not to the
                        ' enrolled count.
                        sSQL = sSQL & Space(21) & "AND      C.StateWICID       <> 'PAIDNISS'" & vbCrLf
                        sSQL = sSQL & Space(21) & "AND      C.ProgramCode       = '0'" & vbCrLf

                    End If

                    ' Clinic and agency levels group by their keys. The state level has no GROUP
                    ' BY, so the subquery aggregates all rows into exactly one row with constant
                    ' 'ZZZ' keys.
                    Select Case miReportBy
                        Case enReportOrder.roClinic
                            ' The subqueries are narrowed only when a site is chosen. A clinic
                            ' report with only an agency chosen is narrowed by the outer WHERE
                            ' instead.
                            If Len(SelectedServiceSiteId) > 0 Then
                                sSQL = sSQL & Space(21) & "AND      C.ServiceSiteID     = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf
                                sSQL = sSQL & Space(21) & "AND      C.AgencyID          = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                            End If
                            sSQL = sSQL & Space(21) & "GROUP BY C.AgencyID, C.ServiceSiteID) "
                        Case enReportOrder.roAgency
                            If Len(SelectedAgencyId) > 0 Then
                                sSQL = sSQL & Space(21) & "AND      C.AgencyID          = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                            End If
                            sSQL = sSQL & Space(21) & "GROUP BY C.AgencyID) "
                        Case Else
                            sSQL = sSQL & Space(20) & ") "
                    End Select

                    sSQL = sSQL & Space(10) & sSortCode(i) & vbCrLf

                    sSQL = sSQL & Space(17) & "ON "

                    ' Clinic level joins on agency and site through S. Other levels join on
                    ' T.AgencyID, which at state level matches the 'ZZZ' key of the single
                    ' aggregate row.
                    Select Case miReportBy
                        Case enReportOrder.roClinic
                            sSQL = sSQL & "S.AgencyID      = " & sSortCode(i) & ".AgencyID" & vbCrLf
                            sSQL = sSQL & Space(16) & "AND S.ServiceSiteID = " & sSortCode(i) & ".SvcSiteID" & vbCrLf
                        Case enReportOrder.roAgency
                            sSQL = sSQL & "T.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                        Case Else
                            sSQL = sSQL & "T.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                    End Select
                Next

                ' The outer filters pick the scaffold rows for this level: real agencies for
                ' clinic and agency, only 'ZZZ' rows for state.
                sSQL = sSQL & Space(10) & "WHERE     "
                Select Case miReportBy
                    Case enReportOrder.roClinic

                        sSQL = sSQL & "S.AgencyID      = T.AgencyID" & vbCrLf
                        sSQL = sSQL & Space(10) & "AND       T.AgencyID     <> 'ZZZ'" & vbCrLf

                        If Len(SelectedServiceSiteId) > 0 Then

                            sSQL = sSQL & Space(10) & "AND       S.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                            sSQL = sSQL & Space(10) & "AND       S.ServiceSiteID = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf

                        ElseIf Len(SelectedAgencyId) > 0 Then

                            sSQL = sSQL & Space(10) & "AND       S.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

                        End If

                    Case enReportOrder.roAgency
                        sSQL = sSQL & "T.AgencyID <> 'ZZZ'" & vbCrLf

                        If Len(SelectedAgencyId) > 0 Then

                            sSQL = sSQL & Space(10) & "AND       T.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

                        End If

                    Case Else
                        sSQL = sSQL & "'ZZZ' = T.AgencyID" & vbCrLf
                        sSQL = sSQL & Space(10) & "AND       T.AgencyID      = 'ZZZ'" & vbCrLf

                End Select

                Dim sWhereClause

                ' Every branch above writes a condition after WHERE, so this gives the AND prefix.
                ' The helper checks whether the text ends in WHERE to choose between no prefix and
                ' AND.
                sWhereClause = IIf(IsWhereClausePreceeding(sSQL), "", Space(10) & "AND       ")

                ' Keeps only the four codes this query fills, out of the twenty scaffold codes per
                ' key.
                sSQL = sSQL & sWhereClause & "T.SortCD       IN ('AA','BB','CC','TT')" & vbCrLf

                ' Wrapping the query in M lets the outer ISNULL zero counts for keys without
                ' subquery rows. GetDataSet applies its own ORDER BY when reading, so the row
                ' order here does not reach the report.
                sSQL = sSQL & "         ) M" & vbCrLf
                sSQL = sSQL & "WHERE    M.SortCode IS NOT NULL" & vbCrLf
                sSQL = sSQL & "ORDER BY M.AgencyID, M.SvcSiteID, M.SortCode" & vbCrLf

                miQCtr = miQCtr + 1

                ' Executes the assembled statement; the Finally block closes the connection unless
                ' a transaction is active.
                DBHelper.ExecuteNonQuery(sSQL)
            Catch ex As System.Exception

                Throw ex

            Finally

                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End Try

        Catch ex As System.Exception

            Throw ex

        End Try

    End Function


    ''' <summary>
    ''' Appends certification rows for one level: new certifications EE, terminations GG,
    ''' categorical ineligibility HH, recertifications II, and recertifications with a prior end
    ''' month JJ. Five LEFT JOINed subqueries over CaseloadCountEnrollment give monthly counts, and
    ''' a CASE picks the count whose alias matches each scaffold row's code. Every percentage and
    ''' average column is 0. It uses INSERT INTO with no column list, so its select list must keep
    ''' Q1's column order.
    ''' </summary>
    Private Function InsertRecords_Q2() As Integer

        Dim sSQL As String = String.Empty
        Dim sMonth(12) As String
        Dim sSortCode(6) As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iJoinLoops As Integer
        Dim iNumberOfJoins As Integer
        Dim sFedStart As String
        Dim sMonthEnd_MM As String
        Dim bNoAndClause As Boolean
        Try
            For i = 1 To 3
                sMonth(i) = MonthName(i + 9, True)
            Next

            For i = 4 To 12
                sMonth(i) = MonthName((i - 3), True)
            Next


            sSortCode(1) = "EE"
            sSortCode(2) = "GG"
            sSortCode(3) = "HH"
            sSortCode(4) = "II"
            sSortCode(5) = "JJ"
            iNumberOfJoins = 5

            sMonthEnd_MM = CStr(Month(msMonthEndDate))
            sMonthEnd_MM = sMonthEnd_MM.PadLeft(2, "0"c)


            sSQL = sSQL & "INSERT INTO " & msTempTable & vbCrLf
            sSQL = sSQL & "SELECT    "

            Select Case miReportBy
                Case enReportOrder.roClinic
                    sSQL = sSQL & "T.AgencyID, T.Name AS AgencyName," & vbCrLf
                    sSQL = sSQL & "          S.ServiceSiteID AS SvcSiteID, S.ServiceSiteName AS SvcSiteName," & vbCrLf
                Case enReportOrder.roAgency
                    sSQL = sSQL & "T.AgencyID, T.Name AS AgencyName," & vbCrLf
                    sSQL = sSQL & "          'ZZZ' AS SvcSiteID, ' ' AS SvcSiteName," & vbCrLf
                Case Else
                    sSQL = sSQL & "'ZZZ' AS AgencyID, ' ' AS AgencyName," & vbCrLf
                    sSQL = sSQL & "          'ZZZ' AS SvcSiteID, ' ' AS SvcSiteName," & vbCrLf

            End Select
            sSQL = sSQL & "          T.SortCD AS SortCode," & vbCrLf

            ' For each month, the CASE returns the count from the subquery aliased like the row's
            ' sort code. ISNULL turns a key with no subquery row into 0.
            For i = 1 To 12

                sSQL = sSQL & "          CASE " & vbCrLf

                For j = 1 To iNumberOfJoins

                    sSQL = sSQL & "               WHEN (T.SortCD = '" & sSortCode(j) & "') THEN ISNULL(" & sSortCode(j) & "." & _
                                        sMonth(i) & "Cnt,0)" & vbCrLf

                Next

                sSQL = sSQL & "              ELSE 0" & vbCrLf
                sSQL = sSQL & "          END AS " & sMonth(i) & "Cnt," & vbCrLf

            Next

            ' Average
            sSQL = sSQL & "          0 AS AvgCnt," & vbCrLf

            ' Percentages are not computed for these codes, so every Pct column is written as 0.
            For i = 1 To 12

                sSQL = sSQL & "          0 AS " & sMonth(i) & "Pct," & vbCrLf

            Next

            sSQL = sSQL & "          0 AS AvgPct" & vbCrLf

            sSQL = sSQL & "FROM      "
            Select Case miReportBy
                Case enReportOrder.roClinic
                    sSQL = sSQL & msTempTable2 & " T," & vbCrLf
                    sSQL = sSQL & "          ServiceSite S" & vbCrLf
                Case Else
                    sSQL = sSQL & msTempTable2 & " T" & vbCrLf
            End Select
            sSQL = sSQL & "          /* The subquery Alias corresponds to the Crystal Report sort code */" & vbCrLf
            sSQL = sSQL & "          /* EE - New Certs, FF - Reinstated, GG - Terminated, HH - Ineligible, II - Re-Certs Total, JJ - Re-Certs Prev */" & vbCrLf
            For i = 1 To iNumberOfJoins

                sSQL = sSQL & "LEFT JOIN (SELECT   "

                Select Case miReportBy
                    Case enReportOrder.roClinic
                        sSQL = sSQL & "CE.AgencyID, CE.ServiceSiteId," & vbCrLf
                    Case enReportOrder.roAgency
                        sSQL = sSQL & "CE.AgencyID, 'ZZZ' AS SvcSiteID, " & vbCrLf
                    Case Else
                        sSQL = sSQL & "'ZZZ' AS AgencyID, 'ZZZ' AS SvcSiteID," & vbCrLf
                End Select

                sSQL = sSQL & Space(20) & "'" & sSortCode(i) & "' AS SortCode," & vbCrLf

                k = 0

                ' Months map Oct to Sep onto CCYYMM values exactly as in Q1. Each code compares a
                ' different date column, read as a CCYYMM number, against that value.
                For j = 1 To 12

                    If j > 3 Then

                        k = 1

                    End If

                    If j <= 3 Then

                        sFedStart = CStr(Year(msFedStartDate)).PadLeft(4, "0"c) & (j + 9).ToString.PadLeft(2, "0"c)

                    Else

                        sFedStart = CStr(Year(DateAdd(DateInterval.Year, 1, CDate(msFedStartDate)))).PadLeft(4, "0"c) & _
                                        (j - 3).ToString.PadLeft(2, "0"c)

                    End If
                    ' II and JJ count the same date column; the extra WHERE conditions below make
                    ' JJ the subset with a prior end month.
                    Select Case i

                        Case 1      ' Originally Enrolled - sort code 'EE'

                            sSQL = sSQL & Space(20) & "SUM(CASE WHEN (CE.OrigEnrollmentDate = " & sFedStart & ") " & _
                                                    "THEN 1"


                        Case 2      ' Terminations - sort code 'GG'

                            sSQL = sSQL & Space(20) & "SUM(CASE WHEN (CE.TerminationDate = " & sFedStart & ") " & _
                                                        "THEN 1"

                        Case 3      ' Ineligibility - sort code 'HH'

                            sSQL = sSQL & Space(20) & "SUM(CASE WHEN CE.CategoricallyIneligibleDate = " & sFedStart & _
                                                    " THEN 1"

                        Case 4      ' Recerts Total - sort code 'II'

                            sSQL = sSQL & Space(20) & "SUM(CASE WHEN (CE.CurrentEffectiveDate = " & sFedStart & ") " & _
                                                      "THEN 1"
                        Case 5

                            sSQL = sSQL & Space(20) & "SUM(CASE WHEN (CE.CurrentEffectiveDate = " & sFedStart & ") " & _
                                                        "THEN 1"

                    End Select
                    sSQL = sSQL & " ELSE 0 END) AS " & sMonth(j) & msCNT & IIf(j = 12, "", ",") & vbCrLf

                Next
                '  The following is the Low End of the Participation FED year sent to the procedure
                Dim sParticipationStartDate As String = CStr((Year(CDate(msFedStartDate)) * 100) + Month(CDate(msFedStartDate)))
                '  The following is the High End of the Participation FED year sent to the procedure, but for some reports is not used.
                Dim sParticipationStopDate As String = CStr((Year(CDate(msFedStopDate)) * 100) + Month(CDate(msFedStopDate)))
                ' Year*100 + Month gives CCYYMM without string padding. Example: month 3 of year Y
                ' gives Y*100+3, which ends in 03.
                Dim sMeToTheNthEnd As String = CStr((Year(CDate(msMonthEndDate)) * 100) + Month(CDate(msMonthEndDate)))
                Dim sParticipationBetween As String

                ' The ineligibility range runs to the federal stop month so that future
                ' ineligibility dates can be counted from the month-end row. The other codes stop
                ' at the month-end month.
                If i = 3 Then

                    sParticipationBetween = "BETWEEN " & sParticipationStartDate & " AND " & sParticipationStopDate

                Else

                    sParticipationBetween = "BETWEEN " & sParticipationStartDate & " AND " & sMeToTheNthEnd

                End If
                sSQL = sSQL & Space(11) & "FROM     CaseloadCountEnrollment CE" & vbCrLf

                If miReportBy <> enReportOrder.roClinic Or miReportBy <> enReportOrder.roAgency Then
                    sSQL = sSQL & Space(11) & "JOIN AGENCY A on A.AGENCYID =CE.AGENCYID and A.HIDDENAGENCY='N'" & vbCrLf
                End If
                If i <> 3 Then
                    sSQL = sSQL & Space(11) & "WHERE    CE.ParticipationCYM     " & sParticipationBetween & vbCrLf
                Else
                    ' Ineligibility before the month end is counted from the row of the month in
                    ' which it falls. A date from the month end up to the federal stop month is
                    ' counted only from the month-end row.
                    sSQL = sSQL & Space(11) & "WHERE  ((CategoricallyIneligibleDate< " & sMeToTheNthEnd & " and CE.ParticipationCYM " & sParticipationBetween & " " & _
                        " and CE.ParticipationCYM     = CE.CategoricallyIneligibleDate) OR" & _
                        "(CategoricallyIneligibleDate>=  " & sMeToTheNthEnd & " and ce.PARTICIPATIONCYM = " & sMeToTheNthEnd & " AND ce.CATEGORICALLYINELIGIBLEDATE between " & _
                        sMeToTheNthEnd & " and " & sParticipationStopDate & " )) " & vbCrLf
                End If

                ' All five codes require a row enrolled that month with program code '0'.
                sSQL = sSQL & Space(11) & "AND      CE.EnrolledThisMonth    = 'Y'" & vbCrLf

                sSQL = sSQL & Space(11) & "AND      CE.ProgramCode          = '0'" & vbCrLf

                Select Case i

                    ' Each event date must equal the row's ParticipationCYM, so the event is
                    ' counted from the row of the month in which it occurred.
                    Case 1      ' Originally Enrolled - sort code 'EE'

                        sSQL = sSQL & Space(11) & "AND      CE.OrigEnrollmentDate   = CE.ParticipationCYM" & vbCrLf

                    Case 2      ' Terminations - sort code 'GG'

                        sSQL = sSQL & Space(11) & "AND      CE.TerminationDate      = CE.ParticipationCYM" & vbCrLf

                    Case 3      ' Ineligibility - sort code 'HH'
                        ' Method Condition is in the SQLS

                    Case 4      ' Recerts Total - sort code 'II'

                        ' A current effective month later than the original enrollment month marks
                        ' a recertification rather than a first certification.
                        sSQL = sSQL & Space(11) & "AND      CE.CurrentEffectiveDate = CE.ParticipationCYM" & vbCrLf
                        sSQL = sSQL & Space(11) & "AND      CE.OrigEnrollmentDate   < CE.CurrentEffectiveDate" & vbCrLf

                    Case 5

                        sSQL = sSQL & Space(11) & "AND      CE.CurrentEffectiveDate = CE.ParticipationCYM" & vbCrLf
                        sSQL = sSQL & Space(11) & "AND      CE.OrigEnrollmentDate   < CE.CurrentEffectiveDate" & vbCrLf
                        ' JJ further needs a previous end month that is positive and earlier than
                        ' the current effective month.
                        sSQL = sSQL & Space(11) & "AND      CE.PreviousEndDateCYM   < CE.CurrentEffectiveDate" & vbCrLf
                        sSQL = sSQL & Space(11) & "AND      CE.PreviousEndDateCYM   > 0 " & vbCrLf

                End Select

                Select Case miReportBy
                    Case enReportOrder.roClinic
                        If Len(SelectedServiceSiteId) > 0 Then
                            sSQL = sSQL & Space(11) & "AND      CE.ServiceSiteId        = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf
                            sSQL = sSQL & Space(11) & "AND      CE.AgencyId             = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                        End If
                        sSQL = sSQL & Space(11) & "GROUP BY CE.AgencyId, CE.ServiceSiteID) "
                    Case enReportOrder.roAgency
                        If Len(SelectedAgencyId) > 0 Then
                            sSQL = sSQL & Space(11) & "AND      CE.AgencyID             = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                        End If
                        sSQL = sSQL & Space(11) & "GROUP BY CE.AgencyId) "
                    Case Else
                        sSQL = sSQL & Space(9) & ") "
                End Select

                sSQL = sSQL & Space(10) & sSortCode(i) & vbCrLf

                sSQL = sSQL & Space(7) & "ON "

                Select Case miReportBy
                    Case enReportOrder.roClinic
                        sSQL = sSQL & "S.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                        sSQL = sSQL & Space(6) & "AND S.ServiceSiteID = " & sSortCode(i) & ".ServiceSiteID" & vbCrLf
                    Case enReportOrder.roAgency
                        sSQL = sSQL & "T.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                    Case Else
                        sSQL = sSQL & "T.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                End Select
            Next

            ' Conditions are chained with bNoAndClause: it stays True until the first condition is
            ' written, and after that each new condition is prefixed with AND.
            sSQL = sSQL & "WHERE     "

            bNoAndClause = True
            ' Site and agency filters on the outer rows apply at clinic level; at agency level
            ' only the agency filter applies; the state level adds neither.
            If Len(SelectedServiceSiteId) > 0 And miReportBy = enReportOrder.roClinic Then

                sSQL = sSQL & "S.ServiceSiteID = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf

                bNoAndClause = False

            End If

            If Len(SelectedAgencyId) > 0 And miReportBy = enReportOrder.roClinic Then

                If bNoAndClause Then

                    bNoAndClause = False

                Else

                    sSQL = sSQL & Space(12) & "AND       "

                End If

                sSQL = sSQL & "S.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

            ElseIf Len(SelectedAgencyId) > 0 And miReportBy = enReportOrder.roAgency Then

                If bNoAndClause Then

                    bNoAndClause = False

                Else

                    sSQL = sSQL & Space(12) & "AND       "

                End If

                sSQL = sSQL & "T.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf


            End If




            If bNoAndClause Then

                bNoAndClause = False

            Else

                sSQL = sSQL & Space(12) & "AND       "

            End If

            ' Pairs scaffold agencies with their own sites at clinic level, then keeps real
            ' agencies for clinic and agency levels and only 'ZZZ' rows for state.
            Select Case miReportBy
                Case enReportOrder.roClinic

                    If Len(SelectedServiceSiteId) > 0 Then
                        sSQL = sSQL & "S.AgencyID      = T.AgencyID" & vbCrLf
                        sSQL = sSQL & "AND       T.AgencyID     <> 'ZZZ'" & vbCrLf
                    Else
                        sSQL = sSQL & "S.AgencyID      = T.AgencyID" & vbCrLf
                        sSQL = sSQL & "AND       T.AgencyID     <> 'ZZZ'" & vbCrLf
                    End If

                Case enReportOrder.roAgency
                    sSQL = sSQL & "T.AgencyID     <> 'ZZZ'" & vbCrLf

                Case Else
                    sSQL = sSQL & "T.AgencyID      = 'ZZZ'" & vbCrLf

            End Select


            If bNoAndClause Then

                bNoAndClause = False

            Else

                sSQL = sSQL & Space(12) & "AND       "

            End If


            ' Restricts the scaffold rows to the five codes joined above.
            sSQL = sSQL & "T.SortCD IN ("
            For i = 1 To iNumberOfJoins
                sSQL = sSQL & "'" & sSortCode(i) & "'" & IIf(i = iNumberOfJoins, "", ",")
            Next
            sSQL = sSQL & ")" & vbCrLf

            Select Case miReportBy
                Case enReportOrder.roClinic

                    sSQL = sSQL & "ORDER BY  T.AgencyID, S.ServiceSiteID, SortCode" & vbCrLf

                Case enReportOrder.roAgency

                    sSQL = sSQL & "ORDER BY  T.AgencyID, SortCode" & vbCrLf

                Case Else

                    sSQL = sSQL & "ORDER BY  SortCode" & vbCrLf

            End Select

            miQCtr = miQCtr + 1
            DBHelper.ExecuteNonQuery(sSQL)
        Catch ex As System.Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()

            End If
        End Try
    End Function

    ''' <summary>
    ''' Appends rows for overdue certifications DD and recertifications due KK for one level, each
    ''' scaffold row taking the count from the subquery with its own code. The DD row also carries a
    ''' percentage per month, (KK - DD) * 100 / KK, for months up to close-out; later months and the
    ''' KK row show 0. Like Q1, it wraps the joined query in a derived table M so that ISNULL can
    ''' zero missing counts and percentages.
    ''' </summary>
    Private Function InsertRecords_Q3() As Integer

        Dim sSQL As String = String.Empty
        Dim sMonth(12) As String
        Dim sSortCode(2) As String
        Dim sFedStartMM As String
        Dim sFedStart As String
        Dim sFedStop As String
        Dim sMonthEnd As String
        Dim i As Integer
        Dim j As Integer
        Dim iJoinLoops As Integer
        Dim iNumberOfJoins As Integer
        Dim sFedStartMM2 As String
        Dim sMonthEnd_MM As String
        Try
            For i = 1 To 3
                sMonth(i) = MonthName(i + 9, True)
            Next

            For i = 4 To 12
                sMonth(i) = MonthName((i - 3), True)
            Next


            sSortCode(1) = "DD"
            sSortCode(2) = "KK"

            iNumberOfJoins = 2

            sSQL = sSQL & "INSERT INTO " & msTempTable & vbCrLf

            sSQL = sSQL & "SELECT     M.AgencyID, M.AgencyName," & vbCrLf
            sSQL = sSQL & "           M.SvcSiteID, M.SvcSiteName," & vbCrLf
            sSQL = sSQL & "           M.SortCode," & vbCrLf

            For i = 1 To 12

                sSQL = sSQL & "           ISNULL(M." & sMonth(i) & "Cnt,0) AS " & sMonth(i) & "Cnt," & vbCrLf

            Next

            ' Average
            sSQL = sSQL & "           0                  AS AvgCnt," & vbCrLf

            For i = 1 To 12

                sSQL = sSQL & "           ISNULL(M." & sMonth(i) & "Pct,0) AS " & sMonth(i) & "Pct," & vbCrLf

            Next

            sSQL = sSQL & "           0                  AS AvgPct" & vbCrLf

            sSQL = sSQL & "FROM       "

            sSQL = sSQL & "(SELECT      "

            Select Case miReportBy
                Case enReportOrder.roClinic
                    sSQL = sSQL & "T.AgencyID, T.Name AS AgencyName," & vbCrLf
                    sSQL = sSQL & Space(24) & "S.ServiceSiteID AS SvcSiteID, S.ServiceSiteName AS SvcSiteName," & vbCrLf
                Case enReportOrder.roAgency
                    sSQL = sSQL & "T.AgencyID, T.Name AS AgencyName," & vbCrLf
                    sSQL = sSQL & Space(24) & "'ZZZ' AS SvcSiteID, ' ' AS SvcSiteName," & vbCrLf
                Case Else
                    sSQL = sSQL & "'ZZZ' AS AgencyID, ' ' AS AgencyName," & vbCrLf
                    sSQL = sSQL & Space(24) & "'ZZZ' AS SvcSiteID, ' ' AS SvcSiteName," & vbCrLf
            End Select
            sSQL = sSQL & Space(24) & "T.SortCD AS SortCode," & vbCrLf

            ' Any row other than DD takes the KK count. The final filter leaves only DD and KK
            ' rows, so this ELSE serves KK.
            For i = 1 To 12

                sSQL = sSQL & Space(24) & "CASE WHEN (T.SortCD = '" & sSortCode(1) & "') THEN " & _
                                        sSortCode(1) & "." & sMonth(i) & "Cnt ELSE " & sSortCode(2) & _
                                            "." & sMonth(i) & "Cnt END AS " & sMonth(i) & "Cnt," & vbCrLf

            Next


            For i = 1 To 12

                If i <= 3 Then

                    sFedStart = CStr(Year(msFedStartDate)).PadLeft(4, "0"c) & (i + 9).ToString.PadLeft(2, "0"c)

                Else

                    sFedStart = CStr(Year(DateAdd(DateInterval.Year, 1, CDate(msFedStartDate)))).PadLeft(4, "0"c) & _
                                    (i - 3).ToString.PadLeft(2, "0"c)

                End If

                ' Both sides are six-digit CCYYMM strings, so string order matches numeric order.
                ' Example: KK 80 and DD 20 give ROUND(60 * 100.0 / 80, 1) = 75.0 on the DD row.
                If sFedStart <= CStr(mlCO_CCYYMM) Then


                    sSQL = sSQL & Space(24) & "CASE WHEN (T.SortCD = '" & sSortCode(1) & "' AND " & _
                                                        sSortCode(2) & "." & sMonth(i) & "Cnt > 0) "

                    sSQL = sSQL & "THEN ROUND((((" & sSortCode(2) & "." & sMonth(i) & "Cnt - " & _
                                        sSortCode(1) & "." & sMonth(i) & "Cnt) * 100.0) / " & _
                                        sSortCode(2) & "." & sMonth(i) & "Cnt), 1) " & _
                                        "ELSE 0.0 END AS " & sMonth(i) & msPCT & _
                                        IIf(i = 12, "", ",") & vbCrLf

                Else

                    ' Months after close-out get a plain 0 percentage for both codes.
                    sSQL = sSQL & Space(24) & "0" & Space(121) & "AS " & sMonth(i) & msPCT & _
                                        IIf(i = 12, "", ",") & vbCrLf

                End If

            Next

            sSQL = sSQL & Space(12) & "FROM        "
            Select Case miReportBy
                Case enReportOrder.roClinic
                    sSQL = sSQL & msTempTable2 & " T," & vbCrLf
                    sSQL = sSQL & Space(24) & "ServiceSite S" & vbCrLf
                Case Else
                    sSQL = sSQL & msTempTable2 & " T" & vbCrLf
            End Select
            sSQL = sSQL & Space(25) & "/* The subquery Alias corresponds to the Crystal Report sort code */" & vbCrLf
            sSQL = sSQL & Space(25) & "/* DD - Overdue Certs, KK - Re-Certs Due */" & vbCrLf
            For i = 1 To iNumberOfJoins

                sSQL = sSQL & "            LEFT JOIN   (SELECT   "
                Select Case miReportBy
                    Case enReportOrder.roClinic
                        sSQL = sSQL & "CE.AgencyID, CE.ServiceSiteId AS SvcSiteID," & vbCrLf
                    Case enReportOrder.roAgency
                        sSQL = sSQL & "CE.AgencyID, 'ZZZ' AS SvcSiteID, " & vbCrLf
                    Case Else
                        sSQL = sSQL & "'ZZZ' AS AgencyID, 'ZZZ' AS SvcSiteID," & vbCrLf
                End Select

                sSQL = sSQL & Space(34) & "'" & sSortCode(i) & "' AS SortCode," & vbCrLf

                iJoinLoops = 0

                For j = 1 To 12

                    If j > 3 Then

                        iJoinLoops = 1

                    End If

                    sFedStartMM = CStr(Month(DateAdd(DateInterval.Month, j - 1, CDate(msFedStartDate))))
                    sFedStartMM = sFedStartMM.PadLeft(2, "0"c)
                    sFedStartMM2 = CStr(Month(CDate(msFedStartDate)))
                    sFedStartMM2 = sFedStartMM.PadLeft(2, "0"c)
                    sMonthEnd_MM = CStr(Month(CDate(msMonthEndDate)))
                    sMonthEnd_MM = sMonthEnd_MM.PadLeft(2, "0"c)
                    sFedStop = CStr(Month(CDate(msFedStopDate)))
                    sFedStop = sFedStop.PadLeft(2, "0"c)

                    If j <= 3 Then

                        sFedStart = CStr(Year(msFedStartDate)).PadLeft(4, "0"c) & (j + 9).ToString.PadLeft(2, "0"c)

                    Else

                        sFedStart = CStr(Year(DateAdd(DateInterval.Year, 1, CDate(msFedStartDate)))).PadLeft(4, "0"c) & _
                                        (j - 3).ToString.PadLeft(2, "0"c)

                    End If

                    ' CCYYMM of the month end, which KK uses to separate past due months from
                    ' current and future ones.
                    sMonthEnd = CStr(Year(CDate(msMonthEndDate))).PadLeft(4, "0"c) & _
                                CStr(Month(CDate(msMonthEndDate))).PadLeft(2, "0"c)

                    Select Case i

                        Case 1


                            ' DD counts rows whose current end month equals that federal month.
                            sSQL = sSQL & Space(34) & "SUM(CASE WHEN (CE.CurrentEndDate = " & sFedStart & _
                                            ") THEN 1 ELSE 0 END) AS " & sMonth(j) & msCNT & _
                                            IIf(j = 12, "", ",") & vbCrLf

                        Case 2

                            ' For months before the month end, a due row's effective month must
                            ' differ from its previous end month. From the month end on, the
                            ' effective month must differ from the month-end month instead.
                            If sFedStart < sMonthEnd Then

                                sSQL = sSQL & Space(34) & "SUM(CASE WHEN CE.CurrentEndDate = " & sFedStart
                                sSQL = sSQL & " AND CE.CurrentEffectiveDate <> CE.PreviousEndDateCYM THEN 1 "

                            Else

                                sSQL = sSQL & Space(34) & "SUM(CASE WHEN CE.CurrentEndDate = " & sFedStart
                                sSQL = sSQL & " AND CE.CurrentEffectiveDate <> " & sMonthEnd & Space(16) & "THEN 1 "

                            End If

                            sSQL = sSQL & _
                                        "ELSE 0 END)  AS " & sMonth(j) & msCNT & IIf(j = 12, "", ",") & vbCrLf

                    End Select

                Next

                Dim sParticipationStartDate As String = CStr((Year(CDate(msFedStartDate)) * 100) + Month(CDate(msFedStartDate)))
                Dim sParticipationStopDate As String = CStr((Year(CDate(msFedStopDate)) * 100) + Month(CDate(msFedStopDate)))
                Dim sMeToTheNthEnd As String = CStr((Year(CDate(msMonthEndDate)) * 100) + Month(CDate(msMonthEndDate)))
                Dim sParticipationBetween As String

                If i = 1 Then
                    sParticipationBetween = "BETWEEN " & sParticipationStartDate & " AND " & sMeToTheNthEnd
                Else
                    sParticipationBetween = "BETWEEN " & sParticipationStartDate & " AND " & sParticipationStopDate
                End If

                sSQL = sSQL & Space(25) & "FROM     CaseloadCountEnrollment CE" & vbCrLf

                If miReportBy <> enReportOrder.roClinic Or miReportBy <> enReportOrder.roAgency Then
                    sSQL = sSQL & Space(11) & "JOIN AGENCY A on A.AGENCYID =CE.AGENCYID and A.HIDDENAGENCY='N'" & vbCrLf
                End If


                ' DD reads rows from federal start through the month end. KK reads each past month
                ' from that month's own row, where the end month is that month, and reads end
                ' months at or after the month end from the month-end row.
                If i = 1 Then
                    sSQL = sSQL & Space(25) & "WHERE    CE.ParticipationCYM " & sParticipationBetween & vbCrLf
                Else
                    sSQL = sSQL & Space(25) & "WHERE    ((CE.ParticipationCYM < " & _
                                        sMeToTheNthEnd & " AND      CE.CurrentEndDate              = CE.ParticipationCYM  " & _
                                        ") OR (CE.ParticipationCYM  =" & _
                                        sMeToTheNthEnd & "  AND      CE.CurrentEndDate   >=" & sMeToTheNthEnd & " ) )" & vbCrLf
                End If

                sSQL = sSQL & Space(25) & "AND      CE.EnrolledThisMonth           = 'Y'" & vbCrLf

                sSQL = sSQL & Space(25) & "AND      CE.ProgramCode                 = '0'" & vbCrLf

                ' Both codes exclude terminated participants; a NULL termination is treated as 0.
                sSQL = sSQL & Space(25) & "AND      ISNULL(CE.TerminationDate, 0)  =  0 " & vbCrLf

                ' DD also needs the end month to be the row's month, an effective month before it,
                ' and ineligibility after that month. KK needs only ineligibility after the
                ' current end month.
                If i = 1 Then

                    sSQL = sSQL & Space(25) & "AND      CE.CurrentEndDate              = CE.ParticipationCYM" & vbCrLf
                    sSQL = sSQL & Space(25) & "AND      CE.CurrentEffectiveDate        < CE.CurrentEndDate" & vbCrLf
                    sSQL = sSQL & Space(25) & "AND      CE.CategoricallyIneligibleDate > CE.ParticipationCYM" & vbCrLf

                Else

                    sSQL = sSQL & Space(25) & "AND      CE.CategoricallyIneligibleDate > CE.CurrentEndDate" & vbCrLf

                End If

                Select Case miReportBy

                    Case enReportOrder.roClinic

                        If Len(SelectedServiceSiteId) > 0 Then

                            sSQL = sSQL & Space(25) & "AND      CE.ServiceSiteId               = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf
                            sSQL = sSQL & Space(25) & "AND      CE.AgencyID                    = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

                        End If
                        sSQL = sSQL & Space(25) & "GROUP BY CE.AgencyID, CE.ServiceSiteID) "

                    Case enReportOrder.roAgency

                        If Len(SelectedAgencyId) > 0 Then
                            sSQL = sSQL & Space(25) & "AND      CE.AgencyId                   = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                        End If
                        sSQL = sSQL & Space(25) & "GROUP BY CE.AgencyID) "

                    Case Else

                        sSQL = sSQL & Space(24) & ") "

                End Select

                sSQL = sSQL & Space(10) & sSortCode(i) & vbCrLf

                sSQL = sSQL & Space(21) & "ON "

                Select Case miReportBy
                    Case enReportOrder.roClinic
                        sSQL = sSQL & "S.AgencyID      = " & sSortCode(i) & ".AgencyID" & vbCrLf
                        sSQL = sSQL & Space(19) & "AND S.ServiceSiteID = " & sSortCode(i) & ".SvcSiteID" & vbCrLf
                    Case enReportOrder.roAgency
                        sSQL = sSQL & "T.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                    Case Else
                        sSQL = sSQL & "T.AgencyID = " & sSortCode(i) & ".AgencyID" & vbCrLf
                End Select

            Next

            ' Conditions are chained with the same bNoAndClause pattern as in Q2.
            sSQL = sSQL & Space(12) & "WHERE      "

            Dim bNoAndClause As Boolean


            bNoAndClause = True

            If Len(SelectedServiceSiteId) > 0 And miReportBy = enReportOrder.roClinic Then

                sSQL = sSQL & "S.ServiceSiteID = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf
                bNoAndClause = False

            End If

            If Len(SelectedAgencyId) > 0 And miReportBy = enReportOrder.roClinic Then

                If bNoAndClause Then

                    bNoAndClause = False

                Else

                    sSQL = sSQL & Space(12) & "AND        "

                End If

                sSQL = sSQL & "S.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

            ElseIf Len(SelectedAgencyId) > 0 And miReportBy = enReportOrder.roAgency Then

                If bNoAndClause Then

                    bNoAndClause = False

                Else

                    sSQL = sSQL & Space(12) & "AND        "

                End If

                sSQL = sSQL & "T.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

            End If

            Select Case miReportBy
                Case enReportOrder.roClinic
                    If bNoAndClause Then

                        bNoAndClause = False

                    Else

                        sSQL = sSQL & Space(12) & "AND        "

                    End If
                    sSQL = sSQL & "S.AgencyID      = T.AgencyID" & vbCrLf
                    sSQL = sSQL & Space(12) & "AND        T.AgencyID     <> 'ZZZ'" & vbCrLf
                Case enReportOrder.roAgency
                    If bNoAndClause Then

                        bNoAndClause = False

                    Else

                        sSQL = sSQL & Space(12) & "AND        "

                    End If
                    sSQL = sSQL & "T.AgencyID     <> 'ZZZ'" & vbCrLf
                Case Else
                    If bNoAndClause Then

                        bNoAndClause = False

                    Else

                        sSQL = sSQL & Space(12) & "AND        "

                    End If
                    sSQL = sSQL & "T.AgencyID      = 'ZZZ'" & vbCrLf

            End Select

            If bNoAndClause Then

                bNoAndClause = False

            Else

                sSQL = sSQL & Space(12) & "AND        "

            End If

            sSQL = sSQL & "T.SortCD IN ("
            For i = 1 To iNumberOfJoins
                sSQL = sSQL & "'" & sSortCode(i) & "'" & IIf(i = iNumberOfJoins, "", ",")
            Next
            ' Closes the IN list and the derived table M opened after the outer FROM.
            sSQL = sSQL & "))          M" & vbCrLf
            sSQL = sSQL & "WHERE      M.SortCode IS NOT NULL" & vbCrLf

            sSQL = sSQL & "ORDER BY   M.AgencyID, M.SvcSiteID, M.SortCode" & vbCrLf

            miQCtr = miQCtr + 1

            DBHelper.ExecuteNonQuery(sSQL)
        Catch ex As System.Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()

            End If

        End Try
    End Function

    ''' <summary>
    ''' Appends wait-list rows for one level: priority codes MM to SS and a total row LL. A UNION
    ''' ALL of two subqueries over CaseloadCountEnrollment forms MS: one splits counts by priority
    ''' and one counts all priorities together. A RIGHT JOIN from the scaffold side S keeps every
    ''' expected key and code, and ISNULL turns missing counts into 0.
    ''' </summary>
    Private Function InsertRecords_Q4() As Integer

        Dim sSQL As String = String.Empty
        Dim sMonth(12) As String
        Dim sSortCode(7) As String
        Dim sFedStart As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iNumberOfJoins As Integer
        Try
            For i = 1 To 3
                sMonth(i) = MonthName(i + 9, True)
            Next

            For i = 4 To 12
                sMonth(i) = MonthName((i - 3), True)
            Next

            sSortCode(1) = "MM"
            sSortCode(2) = "NN"
            sSortCode(3) = "OO"
            sSortCode(4) = "PP"
            sSortCode(5) = "QQ"
            sSortCode(6) = "RR"
            sSortCode(7) = "SS"

            iNumberOfJoins = 7

            sSQL = sSQL & "INSERT INTO " & msTempTable & vbCrLf

            ' Column positions must match Q1's layout; the scaffold's SORTCD lands in the SortCode
            ' column.
            sSQL = sSQL & "SELECT     S.AGENCYID, S.AGENCYNAME," & vbCrLf
            sSQL = sSQL & "           S.SVCSITEID, S.SVCSITENAME," & vbCrLf
            sSQL = sSQL & "           S.SORTCD," & vbCrLf

            For i = 1 To 12

                ' The month counts are unqualified. Only MS has these names, so they resolve to
                ' the wait-list subquery.
                sSQL = sSQL & "           ISNULL(" & sMonth(i) & "Cnt,0) AS " & sMonth(i) & "Cnt," & vbCrLf

            Next

            ' Average
            sSQL = sSQL & "           0                AS AvgCnt," & vbCrLf

            For i = 1 To 12

                sSQL = sSQL & "           0 AS " & sMonth(i) & "Pct," & vbCrLf

            Next

            sSQL = sSQL & "           0 AS AvgPct" & vbCrLf

            '
            ' FROM
            '
            sSQL = sSQL & "FROM       ("

            For i = 1 To 2

                If i = 2 Then

                    sSQL = sSQL & vbCrLf & Space(14) & "UNION ALL" & vbCrLf & vbCrLf & _
                                    "            "

                End If

                sSQL = sSQL & "SELECT   "

                Select Case miReportBy

                    Case enReportOrder.roClinic

                        sSQL = sSQL & "CE.AgencyID," & vbCrLf
                        sSQL = sSQL & Space(21) & "CE.ServiceSiteID AS SvcSiteID," & vbCrLf

                    Case enReportOrder.roAgency

                        sSQL = sSQL & "CE.AgencyID," & vbCrLf
                        sSQL = sSQL & Space(21) & "'ZZZ' AS SvcSiteID, " & vbCrLf

                    Case Else

                        sSQL = sSQL & "'ZZZ' AS AgencyID, " & vbCrLf
                        sSQL = sSQL & Space(21) & "'ZZZ' AS SvcSiteID, " & vbCrLf

                End Select

                ' Priority values 1 to 6 map to MM to RR. Any other priority, or a priority and
                ' WIC status pair absent from PRIORITYPERWICSTATUS (which leaves P NULL), maps to
                ' SS.
                If i = 1 Then
                    sSQL = sSQL & Space(21) & "CASE" & vbCrLf

                    For k = 1 To iNumberOfJoins - 1


                        sSQL = sSQL & Space(25) & "WHEN (P.Priority = '" & k & "') THEN '" & sSortCode(k) & "'" & vbCrLf

                    Next

                    sSQL = sSQL & Space(25) & "ELSE '" & sSortCode(iNumberOfJoins) & "'" & vbCrLf
                    sSQL = sSQL & Space(21) & "END AS SORTCD," & vbCrLf

                Else

                    ' The second branch labels every row LL, giving the wait-list total across all
                    ' priorities.
                    sSQL = sSQL & Space(21) & "'LL' AS SORTCD," & vbCrLf

                End If

                k = 0

                For j = 1 To 12

                    If j <= 3 Then

                        sFedStart = CStr(Year(msFedStartDate)).PadLeft(4, "0"c) & (j + 9).ToString.PadLeft(2, "0"c)

                    Else

                        sFedStart = CStr(Year(DateAdd(DateInterval.Year, 1, CDate(msFedStartDate)))).PadLeft(4, "0"c) & _
                                        (j - 3).ToString.PadLeft(2, "0"c)

                    End If
                    sSQL = sSQL & Space(21) & "SUM (CASE WHEN (CE.ParticipationCYM = " & sFedStart & ") THEN 1 " & _
                                "ELSE 0 END) AS " & sMonth(j) & "Cnt," & vbCrLf

                Next


                ' Average Counts
                sSQL = sSQL & Space(21) & "0" & Space(64) & "AS AvgCnt," & vbCrLf

                ' Percentages (always display 0%)
                For j = 1 To 12

                    sSQL = sSQL & Space(21) & "0 AS " & sMonth(j) & "Pct," & vbCrLf

                Next

                ' Average Percent
                sSQL = sSQL & Space(21) & "0 AS AvgPct" & vbCrLf

                '
                ' WHERE
                '
                sSQL = sSQL & Space(12) & "FROM     CaseloadCountEnrollment CE" & vbCrLf
                ' The LEFT JOIN keeps participants whose priority and status pair has no match;
                ' those rows fall into SS.
                sSQL = sSQL & Space(12) & "LEFT JOIN    PRIORITYPERWICSTATUS P ON  P. Priority= CE.Priority AND P.WICSTATUS=CE.WICSTATUS " & vbCrLf
                sSQL = sSQL & Space(12) & "WHERE    CE.EnrolledThisMonth = 'Y'" & vbCrLf
                sSQL = sSQL & Space(12) & "AND      CE.ProgramCode       = '0'" & vbCrLf
                sSQL = sSQL & Space(12) & "AND      CE.WaitListStatus    = 'Y'" & vbCrLf

                If Len(SelectedServiceSiteId) > 0 And miReportBy = enReportOrder.roClinic Then

                    sSQL = sSQL & Space(12) & "AND      CE.ServiceSiteID     = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf

                End If

                If Len(SelectedAgencyId) > 0 And (miReportBy = enReportOrder.roClinic Or miReportBy = enReportOrder.roAgency) Then

                    sSQL = sSQL & Space(12) & "AND      CE.AgencyID          = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

                End If

                ' The wait-list range runs from federal start to the current month, not to the
                ' close-out month.
                sSQL = sSQL & Space(12) & "AND      CE.ParticipationCYM BETWEEN " & _
                                msFedStart_CCYYMM & " AND " & _
                                    msCurr_CCYYMM & vbCrLf

                ' In the priority branch the CASE must also appear in the GROUP BY, hence the
                ' trailing comma. At state level the priority branch groups by the CASE alone and
                ' the LL branch has no GROUP BY, which gives one total row.
                Select Case miReportBy

                    Case enReportOrder.roClinic
                        sSQL = sSQL & Space(12) & "GROUP BY CE.AgencyID," & vbCrLf
                        sSQL = sSQL & Space(21) & "CE.ServiceSiteId" & _
                                        IIf(i = 1, ",", "") & vbCrLf
                    Case enReportOrder.roAgency
                        sSQL = sSQL & Space(12) & "GROUP BY CE.AgencyID" & IIf(i = 1, ",", "") & vbCrLf

                    Case Else

                        If i = 1 Then

                            sSQL = sSQL & "GROUP BY" & vbCrLf

                        End If

                End Select

                If i = 1 Then
                    sSQL = sSQL & Space(21) & "CASE" & vbCrLf

                    For k = 1 To iNumberOfJoins - 1


                        sSQL = sSQL & Space(25) & "WHEN (P.Priority = '" & k & "') THEN '" & sSortCode(k) & "'" & vbCrLf

                    Next

                    sSQL = sSQL & Space(25) & "ELSE '" & sSortCode(iNumberOfJoins) & "'" & vbCrLf
                    sSQL = sSQL & Space(21) & "END" & vbCrLf
                End If

            Next

            ' MS ends here; S below is the scaffold side of the RIGHT JOIN.
            sSQL = sSQL & Space(11) & ")          MS" & vbCrLf
            sSQL = sSQL & "RIGHT JOIN  (SELECT   T.SORTCD," & vbCrLf
            sSQL = sSQL & Space(21) & "T.AGENCYID, T.NAME AS AGENCYNAME," & vbCrLf

            ' Clinic rows take the site ID and name from ServiceSite; other levels get 'ZZZ' and a
            ' blank name.
            If miReportBy = enReportOrder.roClinic Then

                sSQL = sSQL & Space(21) & "S.ServiceSiteID AS SvcSiteID,S.ServiceSiteName AS SvcSiteName" & vbCrLf

            Else

                sSQL = sSQL & Space(21) & "'ZZZ' AS SvcSiteID, ' ' AS SvcSiteName" & vbCrLf

            End If


            sSQL = sSQL & Space(12) & "FROM     "

            Select Case miReportBy

                Case enReportOrder.roClinic
                    sSQL = sSQL & "ServiceSite S," & vbCrLf
                    sSQL = sSQL & Space(21) & msTempTable2 & " T" & vbCrLf
                Case Else
                    sSQL = sSQL & msTempTable2 & " T" & vbCrLf

            End Select
            '
            ' WHERE
            '
            sSQL = sSQL & Space(12) & "WHERE    T.SortCD IN ("
            ' The scaffold keeps the seven priority codes plus LL, eight rows per key.
            For i = 1 To iNumberOfJoins
                sSQL = sSQL & "'" & sSortCode(i) & "',"
            Next

            sSQL = sSQL & "'LL')" & vbCrLf

            Select Case miReportBy
                Case enReportOrder.roClinic

                    sSQL = sSQL & Space(12) & "AND      T.AgencyID     <> 'ZZZ'" & vbCrLf
                    sSQL = sSQL & Space(12) & "AND      S.AgencyID      = T.AgencyID" & vbCrLf

                    If Len(SelectedServiceSiteId) > 0 Then

                        sSQL = sSQL & Space(12) & "AND      S.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf
                        sSQL = sSQL & Space(12) & "AND      S.ServiceSiteID = '" & SqlQuote(SelectedServiceSiteId) & "'" & vbCrLf

                    ElseIf Len(SelectedAgencyId) > 0 Then

                        sSQL = sSQL & Space(12) & "AND      S.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

                    End If

                Case enReportOrder.roAgency
                    sSQL = sSQL & Space(12) & "AND      T.AgencyID     <> 'ZZZ'" & vbCrLf

                    If Len(SelectedAgencyId) > 0 Then

                        sSQL = sSQL & Space(12) & "AND      T.AgencyID      = '" & SqlQuote(SelectedAgencyId) & "'" & vbCrLf

                    End If
                Case Else

                    sSQL = sSQL & Space(12) & "AND      T.AgencyID      = 'ZZZ'" & vbCrLf
            End Select

            sSQL = sSQL & Space(11) & ")          S" & vbCrLf
            ' Joining on all three keys puts each count on its own scaffold row.
            sSQL = sSQL & "       ON S.AgencyID  = MS.AgencyID" & vbCrLf
            sSQL = sSQL & "      AND S.SvcSiteID = MS.SvcSiteID" & vbCrLf
            sSQL = sSQL & "      AND S.SortCD    = MS.SortCD" & vbCrLf

            miQCtr = miQCtr + 1

            DBHelper.ExecuteNonQuery(sSQL)
        Catch ex As System.Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()

            End If

        End Try
    End Function

    ''' <summary>
    ''' Builds the report parameters: heading, period text, end-of-listing flag and user name, then
    ''' two per calendar month. HD1 is the month label with a two-digit year. HD2 marks each month
    ''' up to the current month as C/O, 30DY, ISSD or Curr, and is blank for later months.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim i As Integer

        ' Size 28 is the 4 fixed parameters plus 12 months times 2.
        Dim arParams() As ReportParameter = Array.CreateInstance(New ReportParameter().GetType(), 28)

        arParams(0) = New ReportParameter
        arParams(0).Name = "RPTHEADING"
        arParams(0).Value = CType(mReportHeading, String)

        arParams(1) = New ReportParameter
        arParams(1).Name = "REPORTPERIOD"
        arParams(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

        arParams(2) = New ReportParameter
        arParams(2).Name = "ENDOFLISTING"
        arParams(2).Value = "Y"

        arParams(3) = New ReportParameter
        arParams(3).Name = "USERNAME"
        ' A missing staff member is sent as an empty string rather than Nothing.
        If mStaffMember Is Nothing Then mStaffMember = String.Empty
        arParams(3).Value = mStaffMember

        Dim iCtr As Integer = 4
        Dim sFedStartYYYYMM As String
        ' i is the calendar month, so the parameter names run JANHD1 to DECHD2 while the data
        ' columns run Oct to Sep.
        For i = 1 To 12

            arParams(iCtr) = New ReportParameter
            arParams(iCtr).Name = UCase(MonthName(i, True)) & "HD1"

            ' Characters 3-4 of the federal start CCYYMM are the two-digit year. Oct to Dec show
            ' it as is, and Jan to Sep show it plus one, padded. Example: digits 07 give OCT 07
            ' and JAN 08.
            Dim sFedStartMM As String = IIf(i > 9, Mid(msFedStart_CCYYMM, 3, 2), _
                    CType(Mid(msFedStart_CCYYMM, 3, 2), Double) + 1).ToString.PadLeft(2, "0"c)

            ' Build columnar labels

            arParams(iCtr).Value = UCase(MonthName(i, True)) & " " & sFedStartMM

            iCtr = iCtr + 1

            arParams(iCtr) = New ReportParameter
            arParams(iCtr).Name = UCase(MonthName(i, True)) & "HD2"


            ' Applies the same year rule to the four-digit year and joins it to the padded month
            ' to form that column's CCYYMM.
            sFedStartYYYYMM = IIf(i > 9, Left(msFedStart_CCYYMM, 4), CType(Left(msFedStart_CCYYMM, 4), Double) + 1) & _
                                CStr(i).PadLeft(2, "0"c)

            ' Months after the current month get a blank status. Otherwise the tests run in order,
            ' so a month at or before close-out shows C/O even if it also equals the 30-day or
            ' issue month.
            If CType(sFedStartYYYYMM, Double) <= CType(msCurr_CCYYMM, Long) Then

                arParams(iCtr).Value = IIf(CType(sFedStartYYYYMM, Integer) <= mCloseOutMothCCYYMM, "C/O", _
                                                    IIf(CInt(sFedStartYYYYMM) = mPriorMonth30DayCCYYMM, "30DY", _
                                                    IIf(CInt(sFedStartYYYYMM) = mCurrentIssueMonthCCYYMM, "ISSD", "Curr")))

            Else

                arParams(iCtr).Value = ""

            End If

            iCtr = iCtr + 1

        Next

        CreateReportParameters = arParams

    End Function

    ''' <summary>
    ''' Reads the results table sorted by agency, site and sort code and copies it into a new table
    ''' named for the report's data definition, with fixed column types: strings for the keys, Int32
    ''' for counts and Single for percentages. It also sets the report name on mReportData.
    ''' </summary>
    Private Function GetDataSet() As DataSet

        Try

            Dim sSQL As String
            Dim loDs As DataSet
            Dim loDc As DataColumn
            Dim loNewROW As DataRow
            Dim tempDs As DataSet
            Dim newDt As DataTable
            Dim ldRow As DataRow
            Dim i As Integer

            sSQL = "SELECT * FROM " & msTempTable & " ORDER BY AgencyID, SvcSiteID, SortCode"
            loDs = DBHelper.ExecuteDataSet(sSQL)

            loDs.Tables(0).TableName = "ParticProcessingStatistics_ttx"
            mReportData.ReportName = msREPORT_PARTIC_STATS
            tempDs = New DataSet()
            newDt = New DataTable()

            newDt.TableName = "ParticProcessingStatistics_ttx"

            ' MaxLength 3 on the ID columns fits the 'ZZZ' placeholder; a longer ID is rejected
            ' when the row value is set.
            loDc = New DataColumn()
            loDc.ColumnName = "AgencyId"
            loDc.DataType = GetType(System.String)
            loDc.MaxLength = 3
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AgencyName"
            loDc.DataType = GetType(System.String)
            loDc.MaxLength = 50
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "SvcSiteId"
            loDc.DataType = GetType(System.String)
            loDc.MaxLength = 3
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "SvcSiteName"
            loDc.DataType = GetType(System.String)
            loDc.MaxLength = 50
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "SortCode"
            loDc.DataType = GetType(System.String)
            loDc.MaxLength = 2
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "OctCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "NovCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "DecCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "JanCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "FebCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "MarCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AprCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "MayCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "JunCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "JulCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AugCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "SepCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AvgCnt"
            loDc.DataType = GetType(System.Int32)
            newDt.Columns.Add(loDc)

            ' Percentage columns are Single and hold the one-decimal values rounded in SQL.
            loDc = New DataColumn()
            loDc.ColumnName = "OctPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "NovPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "DecPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "JanPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "FebPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "MarPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AprPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "MayPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "JunPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "JulPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AugPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "SepPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            loDc = New DataColumn()
            loDc.ColumnName = "AvgPct"
            loDc.DataType = GetType(System.Single)
            newDt.Columns.Add(loDc)

            'end of ttx addition
            For Each dr As DataRow In loDs.Tables(0).Rows
                ldRow = newDt.NewRow()
                ' Copies by column name, taking the i-th name from the new table for each source
                ' column. Both tables have 31 columns, and name lookup ignores case, so AgencyID
                ' from SQL fills AgencyId here.
                For i = 0 To loDs.Tables(0).Columns.Count - 1
                    ldRow.Item(newDt.Columns(i).ColumnName) = dr(newDt.Columns(i).ColumnName)
                Next

                newDt.Rows.Add(ldRow)
            Next

            ' Only the converted table goes into the returned data set.
            tempDs.Tables.Add(newDt)

            GetDataSet = tempDs
        Catch ex As System.Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()

            End If

        End Try

    End Function
    Public Function IsWhereClausePreceeding(ByVal sql As String) As Boolean
        '
        ' Checks the last 5 characters of the passed string variable.  If the last 5 chars = "WHERE", then the function was appended
        ' directly after a WHERE clause and the function returns true, otherwise it returns false.
        '

        IsWhereClausePreceeding = False

        ' Trailing whitespace is trimmed first, so a WHERE followed by spaces or a line break
        ' still counts. A trimmed string shorter than five characters makes Substring throw
        ' ArgumentOutOfRangeException.
        If sql.Trim.Substring(sql.Trim.Length - 5, 5).ToUpper = "WHERE" Then IsWhereClausePreceeding = True

    End Function

    ''' <summary>
    ''' Example: A'B becomes A''B, which keeps the value inside the single quotes the callers wrap
    ''' around it.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        '
        ' Doubles single quotes so a value can be placed inside a SQL string literal.
        '
        Return Replace(value, "'", "''")
    End Function

End Class  'ParticipantProcessingStats
