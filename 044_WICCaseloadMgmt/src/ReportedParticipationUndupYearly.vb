' Builds the data and parameters for a yearly unduplicated participation report that covers one
' federal fiscal year, laid out October through September. GetReportData first stores the
' fiscal-year start, the fiscal year and the current month in fields. BuildUnduplicatedSql turns
' those fields into one SQL statement kept in mSQL. CreateReportParameters builds headings and
' month status flags from the same fields. GetDataSet runs mSQL and copies the result into a typed
' table, so the calls must run in this order: each later step reads state set by an earlier one.
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.Utilities
Public Class ReportedParticipationUndupYearly
    Inherits CaseLoadReportBase

    ''' <summary>
    ''' Fiscal year used in the C.FiscalYear filter, for example "2024" when the fiscal year starts
    ''' in 202310.
    ''' </summary>
    Private msFedYear_CCYY As String
    Private msSelectedCCYYMM As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msMonthEndCODate As String
    ''' <summary>
    ''' Current month as CCYYMM; it is the upper bound of the month range and the cutoff for the
    ''' month status flags.
    ''' </summary>
    Private mCurr_CCYYMM As String
    ''' <summary>
    ''' First month of the fiscal year as CCYYMM; it is the lower bound of the month range and the
    ''' source of the years in the headings.
    ''' </summary>
    Private msFedStart_CCYYMM As String
    Private msReportType As String
    Private msMonthEndDate As String
    Private msFedStartDate As String
    Private mbInvokedByMonthEnd As Boolean
    Private mAgency As String
    Private msServiceSite As String
    Private msReportBy As String
    Private mReportData As New ReportData
    ''' <summary>
    ''' SQL text built by BuildUnduplicatedSql and run by GetDataSet.
    ''' </summary>
    Private mSQL As String

    Private Const msREPORT_NAME As String = "RptParticipationUndup.rpt"
    Public Const giRPT_BY_AGENCY As Integer = 0
    Public Const giRPT_BY_STATE As Integer = 1
    Public Const giRPT_BY_CLINIC As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3

    Const RPTHEADING As String = "RPTHEADING"
    Const REPORTPERIOD As String = "REPORTPERIOD"
    Const ENDOFLISTING As String = "ENDOFLISTING"

    Const HD1_SUFFIX As String = "HD1"
    Const HD2_SUFFIX As String = "HD2"
    Const mCNT_SUFFIX As String = "Cnt"
    Const USERNAME As String = "USERNAME"

    ''' <summary>
    ''' Sets the date fields, then builds the SQL, the parameters and the data set, and returns them
    ''' together in mReportData.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData
        Try

            'do common date validations
            PopulateDateValues()
            'Populate DateValues
            If Me.mInvokedFrom = InvokedFromTypeEnum.Menu Then
                msMonthEndDate = mMonthEndDate
                mCurr_CCYYMM = Me.mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = Me.mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
                msFedYear_CCYY = mProcessControl.FederalYear
            Else
                msMonthEndDate = mMonthEndDate
                mCurr_CCYYMM = mSelectedYearMonth
                msFedStartDate = WIC.Common.Utilities.DetermineFedStartDate(Me.mProcessControl.FederalCurrentYearStartDate, Me.mSelectedYearMonth)
                msFedStart_CCYYMM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, Me.mSelectedYearMonth)
                ' The fiscal year is the start year plus one, for example "202310" gives "2023"
                ' and then 2024.
                msFedYear_CCYY = CType(Left(msFedStart_CCYYMM, 4), Double) + 1
            End If

            BuildUnduplicatedSql()

            'Set the Report Parameters
            mReportData.SetReportParameters(CreateReportParameters())

            'Set the Report Data
            mReportData.SetReportData(GetDataSet())
        Catch oExcept As System.Exception
            Throw oExcept
        End Try

        Return mReportData

    End Function

    Private Sub BuildUnduplicatedSql()
        ' Only indexes 1 to 12 are filled, so index 0 stays unused.
        Dim aMonthCnt(12) As String
        Dim i As Integer
        Const iNUM_MONTHS As Integer = 12
        Dim iFirstAgencyId As Integer
        Dim iLastAgencyId As Integer
        Dim iAgencyId As Integer
        Dim bIsNext As Boolean
        Dim bHasSelect As Boolean
        Dim iYEAR_OFFSET As Integer


        Try
            'Set the initial Counter fields
            For i = 1 To 3
                aMonthCnt(i) = MonthName(i + 9, True) & mCNT_SUFFIX
            Next
            For i = 4 To 12
                aMonthCnt(i) = MonthName(i - 3, True) & mCNT_SUFFIX
            Next

            ' Agency builds only the per-agency branch (1), State builds only the statewide branch
            ' (2), and All builds both joined by UNION ALL.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    iFirstAgencyId = 1
                    iLastAgencyId = 1
                Case StateOfficeReportEnum.State
                    iFirstAgencyId = 2
                    iLastAgencyId = 2
                Case StateOfficeReportEnum.All
                    iFirstAgencyId = 1
                    iLastAgencyId = 2
            End Select

            For iAgencyId = iFirstAgencyId To iLastAgencyId
                If iAgencyId = iFirstAgencyId Then
                    mSQL = "  SELECT " & vbCrLf
                Else : mSQL = mSQL & "UNION ALL SELECT" & vbCrLf
                End If
                Select Case iAgencyId
                    Case 1
                        mSQL = mSQL & "A.AgencyID, A.NAME AS AgencyName," & vbCrLf
                        mSQL = mSQL & "C.ReportedPartWICStatus AS WICStatus, " & vbCrLf
                    Case 2
                        ' Statewide rows use the fixed id 'ZZZ' and a one-space name, so the
                        ' report can tell them apart from agency rows.
                        mSQL = mSQL & "'ZZZ'AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        mSQL = mSQL & "C.ReportedPartWICStatus AS WICStatus, " & vbCrLf
                End Select
                ' Oct to Dec keep the start year and Jan to Sep add one year, which assumes the
                ' fiscal start falls in October.
                iYEAR_OFFSET = 0
                For i = 1 To iNUM_MONTHS
                    If i > 3 Then
                        iYEAR_OFFSET = 1
                    End If
                    ' For a start of 2023-10-01, i=1 gives '202310', i=4 gives year 2024 and month
                    ' 01 ('202401'), and i=12 gives '202409'; each SUM counts the rows in that
                    ' month.
                    Me.mSQL = Me.mSQL & "SUM((CASE WHEN (C.ReportedPartCYM = '" & Year(DateAdd("yyyy", iYEAR_OFFSET, Me.msFedStartDate)) & Month(DateAdd("m", i - 1, Me.msFedStartDate)).ToString.PadLeft(2, "0"c) & "') THEN 1 " & vbCrLf
                    Me.mSQL = mSQL & "          ELSE 0" & vbCrLf
                    Me.mSQL = mSQL & "     END)" & vbCrLf
                    ' The comma is left off the last month column so that FROM can follow.
                    If i < iNUM_MONTHS Then
                        mSQL = mSQL & ") AS " & aMonthCnt(i) & "," & vbCrLf
                    Else : mSQL = mSQL & ") AS " & aMonthCnt(i) & vbCrLf
                    End If
                Next
                Me.mSQL = Me.mSQL & "FROM " & vbCrLf
                ' Replace turns "A." into "A, " and "C." into "C", which produces "AGENCY A,
                ' CaseloadCountUndupFederal C", an implicit join limited by the WHERE clause.
                Me.mSQL = mSQL & "AGENCY " & Replace("A.", ".", ", ") & "CaseloadCountUndupFederal " & Replace("C.", ".", "") & vbCrLf
                Me.mSQL = Me.mSQL & "WHERE" & vbCrLf
                Me.mSQL = Me.mSQL & "A.AGENCYID = C.ReportedPartAgencyID" & vbCrLf
                ' Both bounds are added without quotes, so ReportedPartCYM is compared with a bare
                ' number.
                Me.mSQL = mSQL & "AND C.ReportedPartCYM >=" & msFedStart_CCYYMM & vbCrLf
                Me.mSQL = mSQL & "AND C.ReportedPartCYM <=" & mCurr_CCYYMM & vbCrLf
                Me.mSQL = mSQL & "AND C.FiscalYear = " & msFedYear_CCYY & vbCrLf
                ' The single-agency filter applies only in Agency mode and only when an id is
                ' given; doubling the quotes keeps the id a valid SQL literal.
                If Me.ReportBy = StateOfficeReportEnum.Agency And Len(Me.AgencyId) > 0 Then
                    mSQL = mSQL & "AND C.ReportedPartAgencyID = '" & Replace(Me.AgencyId, "'", "''") & "'" & vbCrLf
                End If
                mSQL = mSQL & "GROUP BY" & vbCrLf
                ' The agency branch groups by agency and status, while the statewide branch groups
                ' only by status, giving one total row for each WIC status.
                Select Case iAgencyId
                    Case 1
                        mSQL = mSQL & "A.AGENCYID," & vbCrLf
                        mSQL = mSQL & "A.NAME," & vbCrLf
                        mSQL = mSQL & "C.REPORTEDPARTWICSTATUS" & vbCrLf
                    Case 2
                        mSQL = mSQL & "C.ReportedPartWICStatus" & vbCrLf
                End Select
            Next

            ' The ORDER BY sorts the whole union by AgencyID and then by the sixth column, DecCnt,
            ' in descending order.
            mSQL = mSQL & " ORDER BY 1, 6 DESC" & vbCrLf

        Catch oEx As Exception
            Throw oEx
        End Try
    End Sub

    Private Function CreateReportParameters() As ReportParameter()
        Dim iDx As Integer
        'Adjust the size of the Report Parameters Array 
        Try
            ' The 28 slots hold 4 fixed parameters plus an HD1 and an HD2 entry for each of the 12
            ' months.
            Dim oReportParameters(27) As ReportParameter

            oReportParameters(0) = New ReportParameter
            oReportParameters(0).Name = RPTHEADING
            oReportParameters(0).Value = Me.mReportHeading

            oReportParameters(1) = New ReportParameter
            oReportParameters(1).Name = REPORTPERIOD
            ' For example, a month-end date in October 2024 gives "Month of October 2024".
            oReportParameters(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

            oReportParameters(2) = New ReportParameter
            oReportParameters(2).Name = ENDOFLISTING
            oReportParameters(2).Value = "Y"

            oReportParameters(3) = New ReportParameter
            oReportParameters(3).Name = USERNAME
            oReportParameters(3).Value = mStaffMember

            iDx = 4

            For i As Integer = 1 To 12
                oReportParameters(iDx) = New ReportParameter
                oReportParameters(iDx).Name = UCase(MonthName(i, True)) & HD1_SUFFIX
                ' The HD1 value is the month and a two-digit year, taken from the fiscal start for
                ' Oct to Dec and plus one otherwise; a start of 202310 gives "OCT 23" and "JAN
                ' 24". PadLeft puts back a leading zero that the addition drops.
                oReportParameters(iDx).Value = UCase(MonthName(i, True)) & " " & IIf(i > 9, Mid(msFedStart_CCYYMM, 3, 2), (Mid(msFedStart_CCYYMM, 3, 2) + 1)).ToString.PadLeft(2, CType("0", Char))

                iDx = iDx + 1
                oReportParameters(iDx) = New ReportParameter
                oReportParameters(iDx).Name = UCase(MonthName(i, True)) & HD2_SUFFIX
                ' Builds that month's CCYYMM within the fiscal year, for example "202401" for
                ' January when the start is 202310.
                Dim msMonth As String = CType(IIf(i > 9, Left(msFedStart_CCYYMM, 4), Left(msFedStart_CCYYMM, 4) + 1) & CType(i, String).PadLeft(2, CType("0", Char)), String)
                If msMonth <= CType(mCurr_CCYYMM, Long) Then
                    ' The checks run in order: months up to the close-out month get "C/O" first,
                    ' then "30DY", then "ISSD". Months after the current month are left blank.
                    oReportParameters(iDx).Value = IIf(CType(msMonth, Integer) <= mCloseOutMothCCYYMM, "C/O", IIf(CType(msMonth, Integer) = mPriorMonth30DayCCYYMM, "30DY", IIf(CType(msMonth, Integer) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
                Else : oReportParameters(iDx).Value = ""
                End If
                iDx = iDx + 1
            Next

            Return oReportParameters

        Catch oExcept As System.Exception
            Throw oExcept
        End Try

    End Function

    ''' <summary>
    ''' Runs mSQL and copies the rows into a table whose 15 typed columns are listed in the same
    ''' order as the SELECT list.
    ''' </summary>
    Private Function GetDataSet() As DataSet

        Dim rptDataSet As DataSet
        Dim rptColumn As DataColumn
        Dim rptNewRow As DataRow

        Dim nextDataSet As DataSet
        Dim nextTable As DataTable
        Dim nextRow As DataRow

        Dim i As Integer

        Try
            rptDataSet = DBHelper.ExecuteDataSet(mSQL)
            rptDataSet.Tables(0).TableName = "RptParticipationUndup_ttx"
            mReportData.ReportName = msREPORT_NAME

            nextDataSet = New DataSet
            ' The new table uses the same table name as the query result so that the report finds
            ' the data under the name it expects.
            nextTable = New DataTable
            nextTable.TableName = "RptParticipationUndup_ttx"

            'Set the dataset columns
            rptColumn = New DataColumn
            rptColumn.ColumnName = "AgencyId"
            rptColumn.DataType = GetType(String)
            rptColumn.MaxLength = 3
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "AgencyName"
            rptColumn.DataType = GetType(String)
            rptColumn.MaxLength = 50
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "WicStatus"
            rptColumn.DataType = GetType(String)
            rptColumn.MaxLength = 1
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "OctCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "NovCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "DecCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "JanCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "FebCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "MarCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "AprCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "MayCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "JunCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "JulCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "AugCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            rptColumn = New DataColumn
            rptColumn.ColumnName = "SepCnt"
            rptColumn.DataType = GetType(Integer)
            nextTable.Columns.Add(rptColumn)

            For Each nextRow In rptDataSet.Tables(0).Rows

                'set the new row
                rptNewRow = nextTable.NewRow()

                ' Source column i is copied into the target column of the same index by name. This
                ' relies on both tables having the same column count and on the name lookup
                ' ignoring case, so WICStatus matches WicStatus.
                For i = 0 To rptDataSet.Tables(0).Columns.Count - 1

                    rptNewRow(nextTable.Columns.Item(i).ColumnName) = nextRow(nextTable.Columns(i).ColumnName)

                Next

                nextTable.Rows.Add(rptNewRow)

            Next

            nextDataSet.Tables.Add(nextTable)

            Return nextDataSet

        Catch oExcept As System.Exception
            Throw oExcept
        End Try

    End Function


End Class
