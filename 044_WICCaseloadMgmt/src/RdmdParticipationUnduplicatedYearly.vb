' Builds a yearly redeemed-participation report that counts rows per federal-year month and WIC
' status, for each agency, as a state-wide total, or both. GetReportData works out the
' federal-year start, current month and fiscal year. It then has InsertRecords run one SELECT INTO
' that creates and fills a uniquely named table. Next, CreateReportParameters builds the 28 header
' parameters, and GetDataSet copies the staged rows into a typed DataTable held by mReportData.
' The date fields set first in GetReportData feed the other three methods, and the staged table is
' dropped in GetReportData's Finally block. Each method closes the shared DBHelper connection
' afterward unless a transaction is open.
Imports Wic.Common.Constants
Imports Wic.Reporting
Imports Wic.Common
Imports Wic.Common.Utilities
''' <summary>
''' Yearly redeemed participation report. Results are staged in a dbo.Case020 table of the run's
''' own, which the run creates and drops.
''' </summary>
Public Class RdmdParticipationUnduplicatedYearly
    Inherits CaseLoadReportBase
    Private Const msMOD_NAME As String = "RPTRdmdUndupYrly"
    ''' <summary>
    ''' Assigned to mReportData.ReportName in GetDataSet.
    ''' </summary>
    Private Const msREPORT_NAME As String = "RdmdParticipationUndup.rpt"
    Private Const msQRY_PARTICIPATION As String = "QRY_PARTICIPATION"
    ' defines the static values used for searches.
    Public Const giRPT_BY_AGENCY As Integer = 1
    Public Const giRPT_BY_STATE As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3
    ' defines working variables
    Private msSelectedCCYYMM As String
    ''' <summary>
    ''' Full name of the staged table, including the dbo. prefix; set in GetReportData and read by
    ''' GetDataSet and by the Finally block that drops it.
    ''' </summary>
    Private msTempTable As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msMonthEndDate As String
    Private msMonthEndCODate As String
    ''' <summary>
    ''' msCurr_CCYYMM, msFedStart_CCYYMM and msFedYear_CCYY bound the rows InsertRecords selects and
    ''' drive the header parameters; the first two hold CCYYMM text and the last holds CCYY.
    ''' </summary>
    Private msCurr_CCYYMM As String
    Private msFedStartDate As String
    Private msFedStart_CCYYMM As String
    Private msFedYear_CCYY As String
    Private mlCO_CCYYMM As Long
    Private mlISSD_CCYYMM As Long
    Private ml30DY_CCYYMM As Long
    Private msReportType As String
    Private mbInvokedByMonthEnd As Boolean

    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String

    Dim mReportData As New Wic.Reporting.ReportData
    Private mSelectedAgency As String

    ''' <summary>
    ''' Agency ID that narrows the query only when ReportBy is Agency; an empty value keeps every
    ''' agency. Single quotes are doubled before the value goes into the SQL.
    ''' </summary>
    Public Property SelectedAgency() As String
        Get
            Return mSelectedAgency
        End Get
        Set(ByVal Value As String)
            mSelectedAgency = Value
        End Set
    End Property

    Public Function GetReportData() As Wic.Reporting.ReportData

        Try


            ' set the common date values used by all of the reports
            PopulateDateValues()

            mlCO_CCYYMM = CType(mProcessControl.CloseMonthEndDateYYYYMM, Long)
            mlISSD_CCYYMM = CType(mProcessControl.CurrentMonthEndDateYYYYMM, Long)
            ml30DY_CCYYMM = CType(mProcessControl.PriorMonthEndDateYYYYMM, Long)

            ' Format Close-Out date
            msMonthEndCODate = CType(mProcessControl.CloseMonthEndDate, String)

            ' A month-end run takes the current month and federal-year values straight from the
            ' process control; any other run derives them from the month the user selected.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                msMonthEndDate = CType(mMonthEndDate, String)
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                ' Set parameters for the start of Fiscal Year
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
                msFedYear_CCYY = mProcessControl.FederalYear
            Else
                msMonthEndDate = CType(mMonthEndDate, String)
                msCurr_CCYYMM = mSelectedYearMonth
                ' Set parameters for the start of Fiscal Year
                msFedStartDate = Common.Utilities.DetermineFedStartDate(CType(mProcessControl.FederalCurrentYearStartDate, String), mSelectedYearMonth)
                msFedStart_CCYYMM = Common.Utilities.DetermineFedStartCCYYMM(CType(msFedStartDate, String), mSelectedYearMonth)
                ' The federal year is the start year plus one: a start of 202310 gives 2024, which
                ' the query compares with C.FiscalYear.
                msFedYear_CCYY = (CType(Left(msFedStart_CCYYMM, 4), Double) + 1).ToString
            End If

            Dim lsTempTable As String

            ' Each run fills its own table, so runs at the same time do not share one.
            lsTempTable = "dbo.Case020_" & Guid.NewGuid().ToString("N")
            msTempTable = lsTempTable

            ' The generated name is never empty, so only an empty month-end date leads to
            ' returning Nothing, and then no table is created.
            If Len(lsTempTable) > 0 And msMonthEndDate <> "" Then
                'We first have to create a temp table to store our results.
                InsertRecords(lsTempTable)
                mReportData.SetReportParameters(CreateReportParameters())
                ' GetDataSet reads msTempTable, so it has to run here, while the staged table
                ' still exists.
                mReportData.SetReportData(GetDataSet)
                Return mReportData
            Else
                Return Nothing
            End If


        Catch ex As Exception
            Throw ex
        Finally
            ' The table is dropped only after its rows have been copied into mReportData, also
            ' after a failed step.
            If msTempTable <> "" Then DropTable(Trim(Replace(msTempTable, "dbo.", "")))
            ' keep the connection available during the transaction.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Function

    ''' <summary>
    ''' Builds one SELECT ... INTO statement and runs it, creating sTempTable with AgencyID,
    ''' AgencyName, WICStatus and twelve monthly count columns.
    ''' </summary>
    Private Function InsertRecords(ByVal sTempTable As String) As Integer

        Try

            Dim CurrentRowName As String
            Dim CurrentMonth As String
            ' Slots 1 to 12 hold the count column names in fiscal order, October first, and slot 0
            ' stays unused. MonthName gives the current culture's short name, such as Oct, and
            ' these names have to agree with the columns GetDataSet copies by name.
            Dim ColumnNames(12) As String
            Dim index As Integer
            Dim IdxCo As Integer
            Dim lastColIdx As Integer
            Dim CurRprtIdx As Integer
            Dim idx As Integer
            Dim RowPtr As Integer

            Dim SQLStmt As String = String.Empty


            ColumnNames(1) = MonthName(10, True) & "Cnt"
            ColumnNames(2) = MonthName(11, True) & "Cnt"
            ColumnNames(3) = MonthName(12, True) & "Cnt"

            ' Slots 4 to 12 take January through September, so slot 4 holds month 1.
            For I = 4 To 12
                ColumnNames(I) = MonthName(I - 3, True) & "Cnt"
            Next

            ' The pass range decides which SELECTs are built: Agency runs pass 1 only, State runs
            ' pass 2 only, and All runs both passes joined by UNION ALL.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    lastColIdx = 1
                    CurRprtIdx = 1
                Case StateOfficeReportEnum.State
                    lastColIdx = 2
                    CurRprtIdx = 2
                Case StateOfficeReportEnum.All
                    lastColIdx = 1
                    CurRprtIdx = 2
            End Select

            For IdxCo = lastColIdx To CurRprtIdx
                ' Only the first pass opens the statement; a later pass appends UNION ALL, so the
                ' first SELECT's column names define the table.
                If IdxCo = lastColIdx Then
                    SQLStmt = " SELECT " & vbCrLf
                Else
                    SQLStmt = SQLStmt & "UNION ALL SELECT" & vbCrLf
                End If

                Select Case IdxCo
                    Case 1
                        ' Pass 1 yields one row per agency and WIC status.
                        SQLStmt = SQLStmt & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        SQLStmt = SQLStmt & "C.RedeemedPartWICStatus AS WICStatus, " & vbCrLf
                    Case 2
                        ' Pass 2 yields one state-wide row per WIC status under the fixed ID 'ZZZ'
                        ' and a single-space name.
                        SQLStmt = SQLStmt & "'ZZZ'AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        SQLStmt = SQLStmt & "C.RedeemedPartWICStatus AS WICStatus, " & vbCrLf
                End Select

                RowPtr = 0
                ' Each month column adds 1 for every row whose RedeemedPartCYM equals that month's
                ' CCYYMM text.
                For index = 1 To 12
                    ' First we need to determine if we have passed the year boundary.
                    If index > 3 Then
                        RowPtr = 1
                    End If
                    ' Example with a federal start of 2023-10-01: index 1 gives 202310 and index 3
                    ' gives 202312. Index 4 adds three months for month 01 and, with RowPtr now 1,
                    ' year 2024, giving 202401. Switching the year at index 4 fits only a start in
                    ' October.
                    CurrentMonth = CStr(Month(DateAdd("m", index - 1, msFedStartDate)))
                    CurrentMonth = CurrentMonth.PadLeft(2, "0")
                    SQLStmt = SQLStmt & "SUM((CASE WHEN (C.RedeemedPartCYM = '" & Year(DateAdd("yyyy", RowPtr, msFedStartDate)) & CurrentMonth & "') THEN 1 " & vbCrLf
                    SQLStmt = SQLStmt & "          ELSE 0" & vbCrLf
                    SQLStmt = SQLStmt & "     END)" & vbCrLf
                    ' The last column takes no trailing comma because FROM follows.
                    If index < 12 Then
                        SQLStmt = SQLStmt & ") AS " & ColumnNames(index) & "," & vbCrLf
                    Else
                        SQLStmt = SQLStmt & ") AS " & ColumnNames(index) & vbCrLf
                    End If
                Next
                If IdxCo = lastColIdx Then
                    ' SQL Server accepts INTO only in the first SELECT of a UNION and builds the
                    ' table from that SELECT's columns, so the later pass carries none.
                    SQLStmt = SQLStmt & " INTO " & sTempTable & " FROM " & vbCrLf
                Else
                    SQLStmt = SQLStmt & " FROM " & vbCrLf
                End If
                ' The Replace calls turn "A." into "A, " and "C." into "C", so the text reads
                ' Agency A, CaseloadCountUndupFederal C: a comma join completed by the WHERE
                ' clause.
                SQLStmt = SQLStmt & "Agency " & Replace("A.", ".", ", ") & "CaseloadCountUndupFederal " & Replace("C.", ".", "") & vbCrLf
                SQLStmt = SQLStmt & "WHERE" & vbCrLf
                SQLStmt = SQLStmt & "A.AgencyID = C.RedeemedPartAgencyID" & vbCrLf
                ' Rows are limited to the months from the federal start up to the current month
                ' and to the matching fiscal year; text comparison orders correctly because both
                ' sides are six-digit CCYYMM values.
                SQLStmt = SQLStmt & "AND C.RedeemedPartCYM >= '" & msFedStart_CCYYMM & "'" & vbCrLf
                SQLStmt = SQLStmt & "AND C.RedeemedPartCYM <= '" & msCurr_CCYYMM & "'" & vbCrLf
                SQLStmt = SQLStmt & "AND C.FiscalYear = '" & msFedYear_CCYY & "'" & vbCrLf

                ' The agency filter applies only in Agency mode, where pass 1 is the only pass.
                If ReportBy = StateOfficeReportEnum.Agency And Len(SelectedAgency) > 0 Then
                    SQLStmt = SQLStmt & "AND C.RedeemedPartAgencyID = '" & Replace(SelectedAgency, "'", "''") & "'" & vbCrLf
                End If

                SQLStmt = SQLStmt & "GROUP BY" & vbCrLf

                ' The state pass groups by status alone, collapsing every agency into one row per
                ' status.
                Select Case IdxCo
                    Case 1
                        SQLStmt = SQLStmt & "A.AgencyID," & vbCrLf
                        SQLStmt = SQLStmt & "A.Name," & vbCrLf
                        SQLStmt = SQLStmt & "C.RedeemedPartWICStatus" & vbCrLf
                    Case 2
                        SQLStmt = SQLStmt & "C.RedeemedPartWICStatus" & vbCrLf
                End Select
            Next
            ' ORDER BY follows the last SELECT and sorts the whole union: first by AgencyID
            ' (column 1), then by column 6, DecCnt, descending.
            SQLStmt = SQLStmt & " ORDER BY 1, 6 DESC" & vbCrLf
            ' The statement creates and fills the table in one step, so a table of that name must
            ' not already exist.
            DBHelper.ExecuteNonQuery(SQLStmt)

        Catch ex As Exception
            Throw ex
        Finally
            ' keep the connection available during the transaction.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try


    End Function


    ''' <summary>
    ''' Returns the heading, the period, the end-of-listing flag, two header entries per calendar
    ''' month and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As Wic.Reporting.ReportParameter()
        Dim parameters As New Wic.Reporting.ReportParameter
        ' Bounds 0 to 27 give 28 slots, and every slot is filled below.
        Dim parameter_list(27) As Wic.Reporting.ReportParameter

        Dim idx As Integer
        Dim FYIdx As Integer
        Dim mthEnd As String

        parameter_list(0) = New Wic.Reporting.ReportParameter
        parameter_list(0).Name = "RPTHEADING"
        parameter_list(0).Value = mReportHeading

        ' Add the Report Period parameter

        parameter_list(1) = New Wic.Reporting.ReportParameter
        parameter_list(1).Name = "REPORTPERIOD"
        ' Example: a month-end date in March 2024 gives "Month of March 2024".
        parameter_list(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)
        ' build the items that indicates we have gotten to the end of the listing
        parameter_list(2) = New Wic.Reporting.ReportParameter
        parameter_list(2).Name = "ENDOFLISTING"
        parameter_list(2).Value = "Y"

        FYIdx = 3
        ' Here idx is the calendar month, with January as 1, unlike the fiscal position used in
        ' InsertRecords; JAN fills slots 3 and 4 and DEC fills slots 25 and 26.
        For idx = 1 To 12
            ' Build the header row 1 parameters
            parameter_list(FYIdx) = New Wic.Reporting.ReportParameter
            parameter_list(FYIdx).Name = UCase(MonthName(idx, True)) & "HD1"
            ' October to December show the last two digits of the start year, and the other months
            ' show that plus one: with a start of 202310, OCT shows "OCT 23" and JAN shows "JAN
            ' 24".
            Dim lsMonthDescription As String = IIf(idx > 9, Mid(msFedStart_CCYYMM, 3, 2), CType(Mid(msFedStart_CCYYMM, 3, 2), Double) + 1).ToString.PadLeft(2, "0")
            parameter_list(FYIdx).Value = UCase(MonthName(idx, True)) & " " & lsMonthDescription

            ' Build the header row 2 parameters
            parameter_list(FYIdx + 1) = New Wic.Reporting.ReportParameter
            parameter_list(FYIdx + 1).Name = UCase(MonthName(idx, True)) & "HD2"
            ' mthEnd is that month's CCYYMM within the federal year, such as 202401 for January
            ' after a 202310 start.
            mthEnd = IIf(idx > 9, Left(msFedStart_CCYYMM, 4), CType(Left(msFedStart_CCYYMM, 4), Double) + 1) & CStr(idx).PadLeft(2, "0")
            ' Months after the current report month get a blank second header.
            If mthEnd <= CType(msCurr_CCYYMM, Long) Then
                ' The first match wins: a month at or before the close-out month shows C/O, then
                ' the prior month shows 30DY, then the current issue month shows ISSD. Example
                ' with close-out 202401, prior 202402 and issue 202403: JAN is C/O, FEB is 30DY
                ' and MAR is ISSD.
                parameter_list(FYIdx + 1).Value = IIf(CType(mthEnd, Integer) <= mCloseOutMothCCYYMM, "C/O", IIf(CType(mthEnd, Integer) = mPriorMonth30DayCCYYMM, "30DY", IIf(CType(mthEnd, Integer) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
            Else
                parameter_list(FYIdx + 1).Value = ""
            End If

            FYIdx += 2
        Next

        ' Create username parameter
        parameter_list(27) = New Wic.Reporting.ReportParameter
        parameter_list(27).Name = "USERNAME"
        parameter_list(27).Value = mStaffMember

        Return parameter_list
    End Function

    ''' <summary>
    ''' Reads the staged table and copies each row into a new DataTable with fixed column types and
    ''' lengths, which it returns as the only table of a new DataSet; it also sets the report file
    ''' name on mReportData.
    ''' </summary>
    Private Function GetDataSet() As DataSet

        Dim queryDS As DataSet
        Dim DataTbl As DataSet
        Dim record As DataRow
        Dim RwInsDtCol As DataTable
        Dim IDX As Integer
        Dim DtColmn As DataColumn
        Dim RwInsDtRow As DataRow


        Try


            ' msTempTable must already be set and its table must still exist; GetReportData calls
            ' this before its Finally block drops the table.
            queryDS = DBHelper.ExecuteDataSet("SELECT * FROM " & msTempTable)

            queryDS.Tables(0).TableName = "RdmdParticipationUndup_ttx"
            mReportData.ReportName = msREPORT_NAME


            DataTbl = New DataSet
            RwInsDtCol = New DataTable
            RwInsDtCol.TableName = "RdmdParticipationUndup_ttx"

            ' The target gets 15 columns in the staged table's order: three text columns, then the
            ' twelve counts from Oct to Sep.
            DtColmn = New DataColumn

            DtColmn.ColumnName = "AgencyId"
            DtColmn.DataType = GetType(String)
            ' MaxLength is enforced when a value is assigned, so an agency ID, name or status
            ' longer than its limit makes the copy throw.
            DtColmn.MaxLength = 3
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "AgencyName"
            DtColmn.DataType = GetType(String)
            DtColmn.MaxLength = 50
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "WicStatus"
            DtColmn.DataType = GetType(String)
            DtColmn.MaxLength = 1
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "OctCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "NovCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "DecCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "JanCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "FebCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "MarCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "AprCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "MayCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "JunCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "JulCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            DtColmn = New DataColumn
            DtColmn.ColumnName = "AugCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)
            DtColmn = New DataColumn
            DtColmn.ColumnName = "SepCnt"
            DtColmn.DataType = GetType(Integer)
            RwInsDtCol.Columns.Add(DtColmn)

            ' Each source column position maps to the target column at the same position and is
            ' copied by that target column's name. Name lookup falls back to a case-insensitive
            ' match, so AgencyID from the query fills AgencyId.
            For Each record In queryDS.Tables(0).Rows
                RwInsDtRow = RwInsDtCol.NewRow
                ' Looping over the source column count relies on the query returning no more than
                ' the 15 target columns.
                For IDX = 0 To queryDS.Tables(0).Columns.Count - 1

                    RwInsDtRow(RwInsDtCol.Columns(IDX).ColumnName) = record(RwInsDtCol.Columns(IDX).ColumnName)
                Next IDX
                RwInsDtCol.Rows.Add(RwInsDtRow)
            Next record

            ' The returned table carries the name RdmdParticipationUndup_ttx, the same name given
            ' to the query table above.
            DataTbl.Tables.Add(RwInsDtCol)
            Return (DataTbl)

        Catch ex As Exception
            Throw ex
        Finally
            ' keep the connection available during the transaction.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function


End Class
