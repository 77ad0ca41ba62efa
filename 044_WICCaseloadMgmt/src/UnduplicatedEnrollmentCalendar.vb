' Produces the data and parameters for an unduplicated enrollment calendar report. GetReportData
' fixes the calendar start, the current month and the fiscal year, taking them from process
' control or from the selected month. BuildUnduplicatedSql then runs a SELECT INTO that sums
' enrolled and reported counts per month into a temporary table made for this run.
' CreateReportParameters builds the heading, period and per-month status parameters from the same
' date fields. GetDataSet copies the temporary table's row into a new typed table for the report
' file. The date fields must be set before either of those runs, and DropTemptable removes the
' table afterwards.
Imports Wic.Reporting
Imports System.IO
Imports Wic.Common
''' <summary>
''' Reads mProcessControl, mInvokedFrom, mSelectedYearMonth, mMonthEndDate and the close-out, 30-day
''' and issue month fields, none of which it declares itself.
''' </summary>
Public Class UnduplicatedEnrollmentCalendar
    Inherits CaseLoadReportBase

    Private msStateYear_CCYY As String
    Private msSelectedCCYYMM As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msMonthEndCODate As String
    ''' <summary>
    ''' Upper bound, as CCYYMM text, for the months counted in the SQL and labelled in the headings;
    ''' later months get zero counts and blank labels.
    ''' </summary>
    Private msCurr_CCYYMM As String
    ''' <summary>
    ''' Value matched against FiscalYear when selecting rows from CaseloadCountUndupCalendar.
    ''' </summary>
    Private msCalYear_CCYY As String
    ''' <summary>
    ''' Calendar start date text; BuildUnduplicatedSql adds whole months to it to get each month
    ''' number.
    ''' </summary>
    Private msCalStartDate As String
    ''' <summary>
    ''' CCYYMM of the calendar start; its first four characters give the heading year, and
    ''' characters three and four give the two-digit year in HD1 labels.
    ''' </summary>
    Private msCalStart_CCYYMM As String
    Private mlCO_CCYYMM, mlISSD_CCYYMM, ml30DY_CCYYMM As Long
    Private msReportType As String
    Private mbInvokedByMonthEnd As Boolean
    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String
    Private mReportData As New ReportData()
    ''' <summary>
    ''' Per-run table name, including the dbo. prefix; it is set in GetReportData and read by
    ''' GetDataSet and DropTemptable.
    ''' </summary>
    Private sTempTable As String
    Private msMonthEndDate As String

    Private Const msREPORT_NAME As String = "UndupEnrollmentCal.rpt"
    Private Const sA As String = "A."
    ''' <summary>
    ''' Also gives the table alias C once its dot is removed.
    ''' </summary>
    Private Const sC As String = "C."
    Private Const sP As String = "P."
    Private Const sS As String = "S."
    Private Const sTOTA As String = "TOTA."
    Private Const sAVGCNT As String = "AvgCnt"
    Private Const sWICStatus As String = "WICStatus"
    Private Const sAGENCYNAME As String = "AgencyName"
    Private Const sAgencyID As String = "AgencyID"
    Private Const sServiceSiteName As String = "ServiceSiteName"
    Private Const sServiceSiteID As String = "ServiceSiteID"
    Private Const sPriority As String = "Priority"
    Private Const sWICSTATUS_GROUP_WOMEN As String = "'W'"
    Private Const sDEFAULT_AGENCYID As String = "'ZZZ'"
    Private Const sDEFAULT_SERVICESITEID As String = "'ZZZ'"
    Private Const sCNT_SUFFIX As String = "Cnt"
    Private Const sENRCNT_SUFFIX As String = "EnrCnt"
    Private Const sRPTCNT_SUFFIX As String = "RptCnt"
    'Column names for infoprints file
    Const RPTHEADINGPARAMETER As String = "RPTHEADING"
    Const REPORTPERIODPARAMETER As String = "REPORTPERIOD"
    Const ENDOFLISTINGPARAMETER As String = "ENDOFLISTING"
    Const HD1_SUFFIXPARAMETER As String = "HD1"
    Const HD2_SUFFIXPARAMETER As String = "HD2"
    '----------------------------------
    Const USERNAME As String = "USERNAME"
    Public Function GetReportData() As ReportData
        Try

            'Populate/update Process Control info in memory - used by classes including Common, BaseForm.
            PopulateDateValues()

            mlCO_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM
            mlISSD_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            ml30DY_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM
            msMonthEndCODate = mProcessControl.CloseMonthEndDate

            ' A month-end run takes its months straight from process control; any other run starts
            ' from the selected CCYYMM and derives the calendar start through Common.Utilities.
            If (mInvokedFrom = InvokedFromTypeEnum.MonthEndRun) Then
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = (mProcessControl.CurrentMonthEndDateYYYYMM)
                msCalStartDate = (mProcessControl.CalendarCurrentYearStartDate)
                msCalStart_CCYYMM = Common.Utilities.DetermineCalStartCCYYMM(mProcessControl.CalendarMonthEndDate)
                msCalYear_CCYY = (mProcessControl.CalendarYear)
            Else
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = (mSelectedYearMonth)
                msCalStartDate = Common.Utilities.DetermineCalStartDate(mProcessControl.CalendarCurrentYearStartDate, mSelectedYearMonth)
                msCalStart_CCYYMM = Common.Utilities.DetermineCalStartCCYYMM(msCalStartDate)
                ' The fiscal year filter is the year part of the derived start, so '202007' gives
                ' '2020'.
                msCalYear_CCYY = Left(msCalStart_CCYYMM, 4)
            End If

            ' SELECT INTO in BuildUnduplicatedSql creates this table; each run has its own, so
            ' runs at the same time do not share one.
            sTempTable = "dbo.CASE003_" & Guid.NewGuid().ToString("N")
            ' Must run before the steps below, because GetDataSet reads this table.
            BuildUnduplicatedSql(sTempTable)

            'Don't change the order of set report paraemters and set report data 
            mReportData.SetReportParameters(CreateReportParameters())
            mReportData.SetReportData(GetDataSet())
            DropTemptable()
            Return (mReportData)
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Also runs when an earlier step throws, so a table created before the error is still
            ' dropped.
            DropTemptable()
        End Try
    End Function
    ''' <summary>
    ''' Builds and runs one aggregate SELECT INTO with no GROUP BY, so the new table holds one row
    ''' of 24 counts (12 enrolled, 12 reported) even when no rows match; in that case the sums are
    ''' NULL.
    ''' </summary>
    Private Sub BuildUnduplicatedSql(ByVal sTempTable As String)
        Try
            ' Arrays run 0 to 12 and index 0 stays empty, so index i matches month number i; for
            ' example, 1 gives 'JanEnrCnt' from the abbreviated month name.
            Dim sEnrCntCols(12) As String
            Dim sRptCntCols(12) As String
            Dim sSQL As String
            Dim sMonth As String
            Dim i As Integer
            Dim iCounter As Integer
            Dim iMonthCount As Integer
            ''OCT 08, 2010 - CR11552
            For i = 1 To 12

                sEnrCntCols(i) = MonthName(i, True) & sENRCNT_SUFFIX
                sRptCntCols(i) = MonthName(i, True) & sRPTCNT_SUFFIX
            Next
            sSQL = " SELECT " & vbCrLf

            iMonthCount = 0
            For iCounter = 1 To 12

                ' Month number iCounter-1 months after the calendar start, padded to two digits;
                ' with a January start and iCounter 3 this is '03', and the count goes into the
                ' column named for month 3.
                sMonth = CStr(Month(DateAdd("m", iCounter - 1, msCalStartDate)))
                sMonth = sMonth.PadLeft(2, "0"c)
                ' The year part adds iMonthCount years, which stays 0, so every compared value
                ' carries the start date's year; for example, a start year of 2020 and month '03'
                ' give '202003'.
                sSQL = sSQL & "SUM((CASE WHEN (C.EnrollPartCYM = '" & CStr(Year(DateAdd("yyyy", iMonthCount, msCalStartDate))) & sMonth & "' " & vbCrLf
                ' Six-digit CCYYMM values compare correctly as text; months after msCurr_CCYYMM
                ' never match, so they sum to 0.
                sSQL = sSQL & "                AND C.EnrollPartCYM <= '" & msCurr_CCYYMM & "') " & vbCrLf
                sSQL = sSQL & "          THEN 1 " & vbCrLf
                sSQL = sSQL & "          ELSE 0" & vbCrLf
                sSQL = sSQL & "     END)" & vbCrLf
                sSQL = sSQL & ") AS " & sEnrCntCols(iCounter) & vbCrLf
                ' Every enrolled column ends with a comma because the reported columns follow it.
                sSQL = sSQL & ","
                sSQL = sSQL & vbCrLf
                ''Nov 17, 2010
            Next

            iMonthCount = 0
            For iCounter = 1 To 12

                sMonth = CStr(Month(DateAdd("m", iCounter - 1, msCalStartDate)))
                sMonth = sMonth.PadLeft(2, "0"c)
                sSQL = sSQL & "SUM((CASE WHEN (C.ReportedPartCYM = '" & CStr(Year(DateAdd("yyyy", iMonthCount, msCalStartDate))) & sMonth & "' " & vbCrLf
                sSQL = sSQL & "                AND C.ReportedPartCYM <= '" & msCurr_CCYYMM & "') " & vbCrLf
                sSQL = sSQL & "          THEN 1 " & vbCrLf
                sSQL = sSQL & "          ELSE 0" & vbCrLf
                sSQL = sSQL & "     END)" & vbCrLf
                sSQL = sSQL & ") AS " & sRptCntCols(iCounter) & vbCrLf
                ' The twelfth reported column gets no comma, because INTO comes next.
                If iCounter <> 12 Then
                    sSQL = sSQL & ","
                    sSQL = sSQL & vbCrLf
                End If


                ''Nov 17, 2010
            Next


            sSQL = sSQL & " INTO " & sTempTable & " FROM " & vbCrLf
            ' Replace turns 'C.' into the alias C that the CASE expressions use.
            sSQL = sSQL & "CaseloadCountUndupCalendar " & Replace(sC, ".", "") & vbCrLf

            sSQL = sSQL & "WHERE" & vbCrLf


            sSQL = sSQL & "C.FiscalYear = '" & msCalYear_CCYY & "'" & vbCrLf
            ' SELECT INTO fails if the table already exists; the GUID-based name from
            ' GetReportData gives each run its own table.
            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Throw (ex)
        Finally
            ' Closes the connection only when no transaction is open, so a transaction that is in
            ' progress keeps its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    Private Function CreateReportParameters() As ReportParameter()
        Dim oParameter As New ReportParameter
        Dim oParameters() As ReportParameter
        'OCT 08, 2010 - CR11552
        Dim iCurrentMonth As Integer
        Dim iStartingColumnPrintPosition As Integer
        ''Nov 17, 2010
        Dim sCurrMonth_MM As String
        Dim sCurrMonth_CCYYMM As String
        ''Nov 17, 2010
        Try
            'OCT 08, 2010 - CR11552
            oParameters = Array.CreateInstance(oParameter.GetType(), 28)
            oParameters(0) = New ReportParameter
            oParameters(0).Name = RPTHEADINGPARAMETER
            oParameters(0).Value = mReportHeading

            oParameters(1) = New ReportParameter
            oParameters(1).Name = REPORTPERIODPARAMETER
            ' MonthName without the abbreviation flag gives the full month name, followed by the
            ' year of mMonthEndDate.
            oParameters(1).Value = "Month of " & MonthName(Month(mMonthEndDate)) & " " & Year(mMonthEndDate)

            oParameters(2) = New ReportParameter
            oParameters(2).Name = ENDOFLISTINGPARAMETER
            oParameters(2).Value = "Y"

            ' Advances by two per month, so month m's HD1 goes in slot 2m+1 and its HD2 in slot
            ' 2m+2: January uses 3 and 4, December 25 and 26.
            iStartingColumnPrintPosition = 0

            '3,4  5,6   7,8 ...
            'Jul,Aug,Sep etc

            For iCurrentMonth = 1 To 12
                'Month HD1
                oParameters(3 + iStartingColumnPrintPosition) = New ReportParameter
                oParameters(3 + iStartingColumnPrintPosition).Name = UCase(MonthName(iCurrentMonth, True)) & HD1_SUFFIXPARAMETER
                'Test this with second month cal year - 2006
                'This appears to work
                Dim sTempMonthYear As String = Mid(msCalStart_CCYYMM, 3, 2)
                sTempMonthYear = sTempMonthYear.PadLeft(2, "0"c)
                oParameters(3 + iStartingColumnPrintPosition).Value = UCase(MonthName(iCurrentMonth, True)) & " " & sTempMonthYear
                iStartingColumnPrintPosition = iStartingColumnPrintPosition + 1
                'Month HD2
                oParameters(3 + iStartingColumnPrintPosition) = New ReportParameter
                oParameters(3 + iStartingColumnPrintPosition).Name = UCase(MonthName(iCurrentMonth, True)) & HD2_SUFFIXPARAMETER
                'Oct 04, 2010
                sCurrMonth_MM = CStr(iCurrentMonth)
                sCurrMonth_MM = sCurrMonth_MM.PadLeft(2, "0"c)
                ' Joins the calendar start year with the loop month, so a start of '202007' and
                ' month 9 give '202009'.
                sCurrMonth_CCYYMM = Left(msCalStart_CCYYMM, 4) & sCurrMonth_MM
                'If current month & year is <= current selected CCYYMM then
                If (sCurrMonth_CCYYMM <= CLng(msCurr_CCYYMM)) Then
                    'then report on the co, issd, 30Dy
                    oParameters(3 + iStartingColumnPrintPosition).Value =
                        IIf(CInt(sCurrMonth_CCYYMM) <= mCloseOutMothCCYYMM, "C/O",
                        IIf(CInt(sCurrMonth_CCYYMM) = mPriorMonth30DayCCYYMM, "30DY",
                        IIf(CInt(sCurrMonth_CCYYMM) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
                Else
                    oParameters(3 + iStartingColumnPrintPosition).Value = ""
                End If

                iStartingColumnPrintPosition = iStartingColumnPrintPosition + 1
            Next


            oParameters(27) = New ReportParameter
            oParameters(27).Name = USERNAME
            oParameters(27).Value = mStaffMember
            Return oParameters
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Private Function GetDataSet() As DataSet
        Dim oDataset, oReturnDataSet As DataSet
        Dim oColumn As DataColumn
        Dim oRow As DataRow
        Dim oDataSetNew As DataSet
        Dim oTable As DataTable
        Dim oTableRow As DataRow
        Dim iCount As Integer
        Try
            ' Reads the row written by BuildUnduplicatedSql.
            oDataset = DBHelper.ExecuteDataSet("SELECT * FROM " & sTempTable)
            oDataset.Tables(0).TableName = "UndupEnrollmentCal_ttx"
            ' Sets the report file name on the shared ReportData that GetReportData returns.
            mReportData.ReportName = (msREPORT_NAME)
            oDataSetNew = New DataSet()

            ' The new table reuses the name and declares all 24 count columns as Int32, enrolled
            ' Jul to Jun and then reported Jul to Jun; since values are copied by name, this order
            ' only sets column positions.
            oTable = New DataTable()
            oTable.TableName = "UndupEnrollmentCal_ttx"


            oColumn = New DataColumn()
            oColumn.ColumnName = "JulEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "AugEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "SepEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "OctEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "NovEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "DecEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "JanEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "FebEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "MarEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "AprEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "MayEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "JunEnrCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)


            oColumn = New DataColumn()
            oColumn.ColumnName = "JulRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "AugRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "SepRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "OctRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "NovRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "DecRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "JanRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "FebRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "MarRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "AprRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "MayRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            oColumn = New DataColumn()
            oColumn.ColumnName = "JunRptCnt"
            oColumn.DataType = GetType(System.Int32)
            oTable.Columns.Add(oColumn)

            ' For each source position, the copy looks up the new table's column name at that
            ' position; the source therefore needs no more than 24 columns and must contain every
            ' name looked up.
            For Each oRow In oDataset.Tables(0).Rows
                oTableRow = oTable.NewRow
                For iCount = 0 To oDataset.Tables(0).Columns.Count - 1
                    ' A NULL sum is stored as DBNull, because new DataColumns allow nulls by
                    ' default.
                    oTableRow.Item(oTable.Columns(iCount).ColumnName) = oRow(oTable.Columns(iCount).ColumnName)

                Next
                oTable.Rows.Add(oTableRow)
            Next


            oDataSetNew.Tables.Add(oTable)
            oReturnDataSet = oDataSetNew
            Return (oReturnDataSet)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Private Sub DropTemptable()
        Try

            ' DropTable receives the bare name, 'CASE003_' followed by 32 hex digits, with the
            ' dbo. prefix removed.
            DropTable(Trim(Replace(sTempTable, "dbo.", "")))
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

End Class
