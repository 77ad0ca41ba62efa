' Builds a report of redeemed WIC participation by priority for one federal year. A single SQL
' SELECT INTO fills a temporary table, named per run, with twelve monthly counts and an average
' for each agency and priority. GetReportData sets the order: it sets the date fields,
' InsertRecords writes the table, then CreateReportParameters and GetDataSet read those fields and
' the table, and its Finally drops the table. The other methods depend on state that GetReportData
' sets first. Each method closes the shared DBHelper connection on exit unless a transaction is
' open.
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.BenefitDelivery
Imports WIC.LocalCache
Imports WIC.Reporting

Public Class RdmdParticipationPrioritySummary

    Inherits CaseLoadReportBase

    Private Const msMOD_NAME As String = "RPTRdmdPartPriority"
    Private Const msREPORT_NAME As String = "RedeemedParticPriority.rpt"
    Private Const msQRY_PARTICIPATION As String = "QRY_PARTICIPATION"

    Public Const giRPT_BY_AGENCY As Integer = 1
    Public Const giRPT_BY_STATE As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3
    ''' <summary>
    ''' Used as the name of the parameter that carries the staff member shown on the report.
    ''' </summary>
    Private Const USERNAME = "USERNAME"

    Private msSelectedCCYYMM As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String

    Private msMonthEndDate As String
    Private msMonthEndCODate As String

    Private msCurr_CCYYMM As String
    Private msFedStartDate As String
    Private msFedStart_CCYYMM As String

    'Month Year values
    Private mlCO_CCYYMM As Long
    ''' <summary>
    ''' Current issue month and prior 30-day month as CCYYMM numbers. InsertRecords leaves both
    ''' months out of the AvgCnt numerator.
    ''' </summary>
    Private mlISSD_CCYYMM As Long
    Private ml30DY_CCYYMM As Long

    'Report Parameters
    Private msReportType As String
    Private mbInvokedByMonthEnd As Boolean
    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String

    ''' <summary>
    ''' Filled by GetReportData and returned to the caller. GetDataSet also sets its ReportName.
    ''' </summary>
    Private mReportData As New ReportData
    ''' <summary>
    ''' Set by GetReportData. GetDataSet reads from it and the Finally block drops it, so it must
    ''' hold the full "dbo." name.
    ''' </summary>
    Private msTempTable As String
    ''' <summary>
    ''' Only applied as a filter when ReportBy is Agency and the value is not empty.
    ''' </summary>
    Private mSelectedAgencyId As String

    Public Property SelectedAgencyId() As String
        Get
            Return mSelectedAgencyId
        End Get
        Set(ByVal Value As String)
            mSelectedAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole report and returns the filled ReportData. Any exception is rethrown after the
    ''' temp table is dropped and the connection is closed.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Try
            '------------------------------------------------
            'set report year and month related variables
            '------------------------------------------------
            PopulateDateValues()

            ' Close-out month key: InsertRecords compares the current month with it to choose the
            ' end date for the AvgCnt divisor.
            mlCO_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM
            mlISSD_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            ml30DY_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM

            ' Month end of the close-out month, used for the divisor once the current month is
            ' past the close-out month.
            msMonthEndCODate = CStr(mProcessControl.CloseMonthEndDate)

            ' A month-end run takes the current month and federal year start straight from process
            ' control. Other runs derive them from the month the user selected.
            If mInvokedFrom = InvokedFromTypeEnum.Monthend Then
                msMonthEndDate = CStr(mMonthEndDate)

                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = CStr(mProcessControl.FederalCurrentYearStartDate)
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
            Else
                '------------------------------------------------
                'base month end date to the selected month
                '------------------------------------------------
                msMonthEndDate = CStr(mMonthEndDate)

                msCurr_CCYYMM = mSelectedYearMonth
                ' Both helpers are inherited. The federal start CCYYMM is derived from the start
                ' date just computed, so these two calls must stay in this order.
                msFedStartDate = DetermineFedStartDate(CStr(mProcessControl.FederalCurrentYearStartDate), mSelectedYearMonth)
                msFedStart_CCYYMM = DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
            End If

            ' A GUID suffix gives each run its own table, so runs that happen at the same time
            ' cannot write into each other's table.
            Dim sTempTable As String = "dbo.Case023_" & Guid.NewGuid().ToString("N")
            msTempTable = sTempTable
            Dim iCount As Integer
            ' Any existing table of this name is dropped, since SELECT INTO fails when the
            ' table already exists. DropTable takes the name without the schema prefix.
            DropTable(Trim(Replace(sTempTable, "dbo.", "")))

            If Len(sTempTable) > 0 Then

                '------------------------------------------------
                'populate report data table
                '------------------------------------------------
                iCount = InsertRecords(sTempTable)

                '------------------------------------------------
                'populate report parameters
                'populate data set with table rows
                '------------------------------------------------
                mReportData.SetReportParameters(CreateReportParameters())
                mReportData.SetReportData(GetDataSet())
            End If

            Return mReportData

        Catch ex As Exception
            Throw ex
        Finally
            ' The run's table is dropped here, also after a failed step.
            If msTempTable <> "" Then DropTable(Trim(Replace(msTempTable, "dbo.", "")))
            ' The connection is left open while a transaction is active, because the transaction's
            ' owner still needs it.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds and runs one SELECT ... INTO statement that creates and fills the temp table. Each
    ''' clause adds two SELECTs joined by UNION ALL: one row per priority ('U' when the WIC
    ''' status/priority pair has no match), plus one '3.5' row that totals priorities 1 to 3.
    ''' </summary>
    Private Function InsertRecords(ByVal sTempTable As String) As Integer

        Try

            ' Index 1 to 12 follows federal year order: 1 to 3 are Oct to Dec, 4 to 12 are Jan to
            ' Sep. The column names must match the month columns that GetDataSet defines.
            Dim arsMonths(12) As String

            For ndx As Integer = 1 To 3
                arsMonths(ndx) = MonthName(ndx + 9, True) & "Cnt"
            Next

            For ndx As Integer = 4 To 12
                arsMonths(ndx) = MonthName(ndx - 3, True) & "Cnt"
            Next

            Dim iRecCnt As Integer
            Dim sCCYY As String
            Dim iStart As Integer
            Dim iEnd As Integer

            ' Agency gives per-agency rows only, State gives only the statewide 'ZZZ' rows, and
            ' AgencyByState gives both, with agency rows first.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    iStart = 1
                    iEnd = 1
                Case StateOfficeReportEnum.State
                    iStart = 2
                    iEnd = 2
                Case StateOfficeReportEnum.AgencyByState
                    iStart = 1
                    iEnd = 2
            End Select

            Dim sSQL As String = ""
            For Clause As Integer = iStart To iEnd
                If Clause > iStart Then
                    sSQL &= vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf
                End If

                sSQL &= "SELECT      "
                Select Case Clause
                    Case 1
                        sSQL &= "A.AgencyID," & vbCrLf
                        sSQL &= "            A.Name                                                              AS AgencyName," & vbCrLf
                    Case 2
                        ' Statewide rows put every agency under the key 'ZZZ' with a blank name,
                        ' so clause 2 groups by priority only.
                        sSQL &= "'ZZZ'                                                               AS AgencyID," & vbCrLf
                        sSQL &= "            ' '                                                                 AS AgencyName," & vbCrLf
                End Select
                sSQL &= "            ISNULL(P.Priority,'U')                                              AS Priority," & vbCrLf

                iRecCnt = 0

                ' Each month's key is the federal start month plus ndx-1 months. The year is the
                ' start year for ndx 1 to 3 and the next year after that. Example: with a start
                ' month of 10, ndx 4 gives month 1 in the start year + 1, so the key is
                ' (CCYY+1)01.
                For ndx As Integer = 1 To 12
                    Dim iTemp As Integer

                    If ndx <= 3 Then
                        iTemp = DateAndTime.Year(CDate(msFedStartDate))
                        sCCYY = iTemp.ToString("D4")
                    Else
                        iTemp = DateAndTime.Year(CDate(msFedStartDate)) + 1
                        sCCYY = iTemp.ToString("D4")
                    End If

                    iTemp = (DateAndTime.Month(DateAdd("m", ndx - 1, msFedStartDate)))
                    sCCYY &= iTemp.ToString("D2")

                    sSQL &= "            SUM((CASE WHEN (C.ParticipationCYM = '" & sCCYY & "') THEN 1 ELSE 0 END))  AS " & arsMonths(ndx) & "," & vbCrLf
                Next

                ' AvgCnt numerator: the count of rows outside the issue month and the 30-day
                ' month, cast to decimal so the division below keeps fractions.
                sSQL &= "            CAST(SUM(CASE WHEN (C.ParticipationCYM "

                sSQL &= "NOT IN ('" & mlISSD_CCYYMM & "', '" & ml30DY_CCYYMM & "')"

                sSQL &= ") THEN 1 ELSE 0 END) AS DECIMAL(10,2))" & vbCrLf

                ' No division happens in the first three federal months, where AvgCnt stays the
                ' raw count. Example: start CCYY10 and current CCYY12 gives 12 ≤ 10+2, so no
                ' division. Current (CCYY+1)01 is larger than CCYY12, so the count is divided.
                If (msCurr_CCYYMM < msFedStart_CCYYMM) Or CDbl(msCurr_CCYYMM) > CDbl(msFedStart_CCYYMM) + 2R Then
                    sSQL &= "                  /" & vbCrLf
                    sSQL &= "                  CAST(DATEDIFF(mm, '" & msFedStartDate & "','"

                    ' The divisor counts months from the federal start to the day after the month
                    ' end. After the close-out month it stops at the close-out month end instead.
                    ' Example: start on the first of month 10 and a month end at the close of
                    ' month 2 gives DATEDIFF = 5.
                    If CDbl(msCurr_CCYYMM) <= mlCO_CCYYMM Then
                        sSQL &= DateAdd("d", 1, msMonthEndDate)
                    Else
                        sSQL &= DateAdd("d", 1, msMonthEndCODate)
                    End If

                    sSQL &= "') AS DECIMAL(10,2))" & vbCrLf
                End If

                sSQL &= "                                                                                AS AvgCnt" & vbCrLf
                ' SQL Server takes INTO only on the first SELECT of a UNION ALL. That SELECT
                ' creates the table, and its columns set the table's shape for every later SELECT.
                If Clause = iStart Then sSQL &= "INTO        " & sTempTable & vbCrLf

                sSQL &= "FROM        Agency                  A" & vbCrLf
                sSQL &= "JOIN        CaseloadCount           C  ON  A.AgencyID  = C.AgencyID" & vbCrLf
                sSQL &= "LEFT JOIN   PriorityPerWICStatus    P  ON  C.WICStatus = P.WICStatus" & vbCrLf
                sSQL &= "                                       AND C.Priority  = P.Priority" & vbCrLf

                ' The string comparison works because both bounds are fixed-width CCYYMM strings.
                sSQL &= "WHERE       C.ParticipationCYM BETWEEN '" & msFedStart_CCYYMM & "' AND '" & msCurr_CCYYMM & "'" & vbCrLf

                sSQL &= "AND         C.RdmdThisMonth = 'Y'" & vbCrLf
                sSQL &= "AND         C.Programcode = '0'" & vbCrLf

                'exclude hidden agencies
                sSQL &= "AND         A.HIDDENAGENCY = 'N'" & vbCrLf

                ' Quotes in the ID are doubled, because the ID is written into the SQL text.
                If ReportBy = StateOfficeReportEnum.Agency And Len(SelectedAgencyId) > 0 Then
                    sSQL &= "AND         C.AgencyID = '" & Replace(SelectedAgencyId, "'", "''") & "'" & vbCrLf
                End If

                sSQL &= "GROUP BY    "
                If Clause = 1 Then
                    sSQL &= "A.AgencyID," & vbCrLf
                    sSQL &= "            A.Name," & vbCrLf
                    sSQL &= "            "
                End If
                sSQL &= "ISNULL(P.Priority,'U')" & vbCrLf

                ' The second SELECT for this clause adds the combined row for priorities 1 to 3.
                sSQL &= vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf

                sSQL &= "SELECT      "
                Select Case Clause
                    Case 1
                        sSQL &= "A.AgencyID," & vbCrLf
                        sSQL &= "            A.Name                                                              AS AgencyName," & vbCrLf
                    Case 2
                        sSQL &= "'ZZZ'                                                               AS AgencyID," & vbCrLf
                        sSQL &= "            ' '                                                                 AS AgencyName," & vbCrLf
                End Select
                ' The literal '3.5' marks the combined row. It fits the Priority column, which
                ' GetDataSet caps at 3 characters.
                sSQL &= "            '3.5'                                                               AS Priority," & vbCrLf

                iRecCnt = 0

                For ndx As Integer = 1 To 12
                    Dim iTemp As Integer

                    If ndx <= 3 Then
                        iTemp = DateAndTime.Year(CDate(msFedStartDate))
                        sCCYY = iTemp.ToString("D4")
                    Else
                        iTemp = DateAndTime.Year(CDate(msFedStartDate)) + 1
                        sCCYY = iTemp.ToString("D4")
                    End If

                    iTemp = (DateAndTime.Month(DateAdd("m", ndx - 1, msFedStartDate)))
                    sCCYY &= iTemp.ToString("D2")

                    sSQL &= "            SUM((CASE WHEN (C.ParticipationCYM = '" & sCCYY & "') THEN 1 ELSE 0 END))  AS " & arsMonths(ndx) & "," & vbCrLf
                Next ndx

                ' This row's average is rounded to whole numbers. The per-priority average above
                ' is not rounded.
                sSQL &= "            ROUND(CAST(SUM(CASE WHEN (C.ParticipationCYM "

                sSQL &= "NOT IN ('" & mlISSD_CCYYMM & "', '" & ml30DY_CCYYMM & "')"

                sSQL &= ") THEN 1 ELSE 0 END) AS DECIMAL(10,2))" & vbCrLf

                If (msCurr_CCYYMM < msFedStart_CCYYMM) Or CDbl(msCurr_CCYYMM) > CDbl(msFedStart_CCYYMM) + 2R Then
                    sSQL &= "                  /" & vbCrLf
                    sSQL &= "                  CAST(DATEDIFF(mm, '" & msFedStartDate & "','"

                    If CDbl(msCurr_CCYYMM) <= mlCO_CCYYMM Then
                        sSQL &= DateAdd("d", 1, msMonthEndDate)
                    Else
                        sSQL &= DateAdd("d", 1, msMonthEndCODate)
                    End If

                    sSQL &= "') AS DECIMAL(10,2))" & vbCrLf
                End If

                sSQL &= "                  , 0)                                                          AS AvgCnt" & vbCrLf
                sSQL &= "FROM        Agency                  A" & vbCrLf
                sSQL &= "JOIN        CaseloadCount           C  ON  A.AgencyID  = C.AgencyID" & vbCrLf
                sSQL &= "LEFT JOIN   PriorityPerWICStatus    P  ON  C.WICStatus = P.WICStatus" & vbCrLf
                sSQL &= "                                       AND C.Priority  = P.Priority" & vbCrLf

                sSQL &= "WHERE       C.ParticipationCYM BETWEEN '" & msFedStart_CCYYMM & "' AND '" & msCurr_CCYYMM & "'" & vbCrLf

                sSQL &= "AND         C.RdmdThisMonth = 'Y'" & vbCrLf
                ' This filter drops rows without a matching priority, so the LEFT JOIN acts as an
                ' inner join for this SELECT.
                sSQL &= "AND         P.Priority IN (1, 2, 3)" & vbCrLf
                sSQL &= "AND         C.Programcode = '0'" & vbCrLf

                'exclude hidden agencies
                sSQL &= "AND         A.HIDDENAGENCY = 'N'" & vbCrLf

                If ReportBy = StateOfficeReportEnum.Agency And Len(SelectedAgencyId) > 0 Then
                    sSQL &= "AND         C.AgencyID = '" & Replace(SelectedAgencyId, "'", "''") & "'" & vbCrLf
                End If

                ' In clause 2 there is no GROUP BY, so the whole filtered set collapses into one
                ' statewide row.
                If Clause = 1 Then
                    sSQL &= "GROUP BY    A.AgencyID," & vbCrLf
                    sSQL &= "            A.Name" & vbCrLf
                End If

                ' An aggregate with no GROUP BY still returns one row when no rows match. This
                ' HAVING removes that empty row, and also removes empty agency groups.
                sSQL &= "HAVING      COUNT(DISTINCT P.Priority) > 0" & vbCrLf
            Next Clause

            ' The ORDER BY applies to the whole union and sorts by agency ID, then by priority.
            sSQL &= "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds the 28 parameters the report file expects: 4 fixed values, plus two heading values
    ''' for each of the 12 months.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim rpt As New ReportParameter
        Dim rpts(27) As ReportParameter

        rpts(0) = New ReportParameter
        rpts(0).Name = "RPTHEADING"
        rpts(0).Value = mReportHeading

        rpts(1) = New ReportParameter
        rpts(1).Name = "REPORTPERIOD"
        rpts(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

        rpts(2) = New ReportParameter
        rpts(2).Name = "ENDOFLISTING"
        rpts(2).Value = "Y"

        rpts(3) = New ReportParameter
        rpts(3).Name = USERNAME

        ' A missing staff member is sent as an empty string rather than Nothing.
        If mStaffMember Is Nothing Then mStaffMember = String.Empty
        rpts(3).Value = mStaffMember

        Dim i As Integer = 4
        ' Unlike the data columns, this loop runs in calendar order, Jan to Dec. Parameter names
        ' such as "JANHD1" tie each heading to its column by name.
        For ndx As Integer = 1 To 12
            Dim iMonth As Integer = ndx

            'create column heading with name of month and year
            rpts(i) = New ReportParameter
            rpts(i).Name = UCase(MonthName(iMonth, True)) & "HD1"
            ' Oct to Dec use the two-digit start year. Jan to Sep use that value + 1, padded to
            ' two digits.
            Dim strYY As String = IIf(ndx > 9, Mid(msFedStart_CCYYMM, 3, 2), CDbl(Mid(msFedStart_CCYYMM, 3, 2)) + 1).ToString().PadLeft(2, "0")
            rpts(i).Value = UCase(MonthName(iMonth, True)) & " " & strYY

            'store server-side date (CCYYMM) of each month column heading
            i = i + 1
            rpts(i) = New ReportParameter
            rpts(i).Name = UCase(MonthName(iMonth, True)) & "HD2"
            ' Builds the month's CCYYMM key the same way. Example: start CCYY10 gives CCYY11 for
            ' month 11 and (CCYY+1)03 for month 3.
            Dim sCYYMM As String = IIf(iMonth > 9, Left(msFedStart_CCYYMM, 4), CDbl(Left(msFedStart_CCYYMM, 4)) + 1) & iMonth.ToString().PadLeft(2, "0")

            ' Months after the current month get a blank status.
            If CDbl(sCYYMM) <= CLng(msCurr_CCYYMM) Then
                ' Checked in this order: "C/O" for any month up to the close-out month, then
                ' "30DY" for the prior month, then "ISSD" for the current issue month, otherwise
                ' blank.
                rpts(i).Value = IIf(CInt(sCYYMM) <= mCloseOutMothCCYYMM, "C/O", IIf(CInt(sCYYMM) = mPriorMonth30DayCCYYMM, "30DY", IIf(CInt(sCYYMM) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
            Else
                rpts(i).Value = ""
            End If

            i = i + 1
        Next

        Return rpts

    End Function

    ''' <summary>
    ''' Reads the temp table and copies its rows into a new typed DataTable. It must run after
    ''' InsertRecords and before the Finally in GetReportData drops the table.
    ''' </summary>
    Private Function GetDataSet() As DataSet

        Try
            Dim ds As DataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & msTempTable)
            ds.Tables().Item(0).TableName = "RedeemedParticPriority_ttx"

            mReportData.ReportName = msREPORT_NAME

            Dim rptds As New DataSet
            Dim dt As New DataTable
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim i As Integer

            ' The table name must match the data source that the report file expects.
            dt.TableName = "RedeemedParticPriority_ttx"

            dc = New DataColumn
            dc.ColumnName = "AgencyId"
            dc.DataType = Type.GetType("System.String")
            dc.MaxLength = 3
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AgencyName"
            dc.DataType = Type.GetType("System.String")
            dc.MaxLength = 50
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "Priority"
            dc.DataType = Type.GetType("System.String")
            ' Three characters is enough for 'U', '3.5' and the numeric priorities.
            dc.MaxLength = 3
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "OctCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AvgCnt"
            dc.DataType = Type.GetType("System.Decimal")
            dt.Columns.Add(dc)

            ' The temp table has no EstCnt column, so every row keeps DBNull here.
            dc = New DataColumn
            dc.ColumnName = "EstCnt"
            dc.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(dc)

            Dim row As DataRow
            ' The columns are copied by name. Only the first N target columns are filled, where N
            ' is the source's column count (16), so EstCnt is skipped.
            For Each row In ds.Tables().Item(0).Rows
                dr = dt.NewRow()
                For i = 0 To ds.Tables().Item(0).Columns.Count - 1
                    dr(dt.Columns(i).ColumnName) = row.Item(dt.Columns(i).ColumnName)
                Next
                dt.Rows.Add(dr)
            Next

            rptds.Tables.Add(dt)

            Return rptds

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

End Class
