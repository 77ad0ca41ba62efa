' Produces the yearly unduplicated enrollment report. It works out the federal year's date range
' and builds a SQL query that counts enrollment rows per month for each WIC status. The result is
' packaged with header parameters into a ReportData. GetReportData drives the sequence, and the
' order matters: the date fields it sets feed BuildUnduplicatedSql and CreateReportParameters, and
' the mSQL text built first is what GetDataSet runs. The query result is copied into a table with
' fixed column names, types and sizes before it is returned, and the connection is closed
' afterwards unless a transaction is open.
Imports WIC.Common
Imports WIC.Reporting
Public Class UnduplicatedEnrollmentYearly
    Inherits CaseLoadReportBase
    
    ''' <summary>
    ''' Fiscal year matched against C.FiscalYear in the WHERE clause; on the non-month-end path it
    ''' is one more than the federal start year.
    ''' </summary>
    Private msFedYear_CCYY As String
    Private msSelectedCCYYMM As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msMonthEndCODate As String
    Private mCurr_CCYYMM As String
    Private msFedStart_CCYYMM As String
    Private msReportType As String
    Private msMonthEndDate As String
    Private msFedStartDate As String
    Private mbInvokedByMonthEnd As Boolean
    Private mAgency As String
    Private msServiceSite As String
    Private msReportBy As String

    ''' <summary>
    ''' One instance per report object, filled by GetReportData and also given its report name
    ''' inside GetDataSet.
    ''' </summary>
    Private mReportData As New ReportData
    ''' <summary>
    ''' Query text written by BuildUnduplicatedSql and executed by GetDataSet, so it must be built
    ''' before the data set is requested.
    ''' </summary>
    Private mSQL As String
    Private Const msREPORT_NAME As String = "EnrollmentUndup.rpt"
    
    Public Const giRPT_BY_AGENCY As Integer = 0
    Public Const giRPT_BY_STATE As Integer = 1
    Public Const giRPT_BY_CLINIC As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3

    Private Const RPTHEADING As String = "RPTHEADING"
    Private Const REPORTPERIOD As String = "REPORTPERIOD"
    Private Const ENDOFLISTING As String = "ENDOFLISTING"
    Private Const USERNAME As String = "USERNAME"
    Private Const HD1_SUFFIX As String = "HD1"
    Private Const HD2_SUFFIX As String = "HD2"
    Private Const mCNT_SUFFIX As String = "Cnt"
    

    ''' <summary>
    ''' Sets the date fields first because both the SQL and the column headings depend on them, then
    ''' attaches parameters and data to mReportData and returns it.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Try
            PopulateDateValues()
            ' A month-end run takes its dates directly from the process control; otherwise the
            ' federal start is derived from the year-month the user selected.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                msMonthEndDate = mMonthEndDate
                mCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
                msFedYear_CCYY = mProcessControl.FederalYear
            Else
                msMonthEndDate = mMonthEndDate
                mCurr_CCYYMM = mSelectedYearMonth
                msFedStartDate = Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                msFedStart_CCYYMM = Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
                ' For example, a federal start CCYYMM of "201910" gives Left = "2019", so the
                ' fiscal year becomes 2020.
                msFedYear_CCYY = CDbl(Left(msFedStart_CCYYMM, 4)) + 1
            End If

            BuildUnduplicatedSql()
            mReportData.SetReportParameters(CreateReportParameters())
            mReportData.SetReportData(GetDataSet())

        Catch ex As Exception
            Throw ex
        End Try

        Return mReportData
    End Function

    Private Sub BuildUnduplicatedSql()
        ' Index 0 is left unused; positions 1 to 12 hold column aliases in federal-year order.
        Dim lsMonthName(12) As String
        Dim liCnt As Integer
        Dim liReportLvlBegin As Integer
        Dim liReportLvlEnd As Integer
        Dim licnt1 As Integer
        Dim licnt2 As Integer

        Try


            ' Positions 1 to 3 get months 10 to 12 and positions 4 to 12 get months 1 to 9, so
            ' aliases run Oct, Nov, Dec, Jan through Sep, each with the "Cnt" suffix.
            For liCnt = 1 To 3
                lsMonthName(liCnt) = MonthName(liCnt + 9, True) & mCNT_SUFFIX
            Next liCnt
            For liCnt = 4 To 12
                lsMonthName(liCnt) = MonthName(liCnt - 3, True) & mCNT_SUFFIX
            Next liCnt

            ' Agency runs only the per-agency block (level 1), State runs only the statewide block
            ' (level 2), and AllAgencies runs both, joined by UNION ALL.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    liReportLvlBegin = 1
                    liReportLvlEnd = 1
                Case StateOfficeReportEnum.State
                    liReportLvlBegin = 2
                    liReportLvlEnd = 2
                Case StateOfficeReportEnum.AllAgencies
                    liReportLvlBegin = 1
                    liReportLvlEnd = 2
            End Select


            ' Each pass appends one SELECT; the first pass starts the string fresh, and later
            ' passes are appended after UNION ALL.
            For licnt1 = liReportLvlBegin To liReportLvlEnd

                If licnt1 = liReportLvlBegin Then
                    mSQL = "  SELECT " & vbCrLf
                Else
                    mSQL = mSQL & "UNION ALL SELECT" & vbCrLf

                End If

                Select Case licnt1

                    Case 1
                        mSQL = mSQL & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        mSQL = mSQL & "C.EnrollPartWICStatus AS WICStatus, " & vbCrLf
                    Case 2
                        ' Statewide rows use the fixed ID 'ZZZ' and a one-space name, so the UNION
                        ' ALL branches have matching columns.
                        mSQL = mSQL & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        mSQL = mSQL & "C.EnrollPartWICStatus AS WICStatus, " & vbCrLf

                End Select

                ' The year offset stays 0 for the first three months and becomes 1 from the fourth
                ' onward, which assumes the federal start falls in October.
                Dim liyrinc As Integer = 0

                For licnt2 = 1 To 12

                    If licnt2 > 3 Then
                        liyrinc = 1
                    End If

                    ' With a start of 10/1/2019, month 1 tests '201910', month 4 tests '202001'
                    ' (start year plus one, start plus three months) and month 12 tests '202009'.
                    ' Each SUM counts the rows of the group in that month.
                    mSQL = mSQL & _
                    "SUM((CASE WHEN (C.EnrollPartCYM = '" & _
                    CStr(Year(DateAdd("yyyy", liyrinc, msFedStartDate))) & _
                    Month(DateAdd("m", licnt2 - 1, msFedStartDate)).ToString().PadLeft(2, "0"c) & "') THEN 1 " & vbCrLf
                    mSQL = mSQL & "          ELSE 0" & vbCrLf
                    mSQL = mSQL & "     END)" & vbCrLf
                    If (licnt2 < 12) Then
                        mSQL = mSQL & ") AS " & lsMonthName(licnt2) & "," & vbCrLf
                    Else
                        mSQL = mSQL & ") AS " & lsMonthName(licnt2) & vbCrLf
                    End If
                Next licnt2
                mSQL = mSQL & "FROM " & vbCrLf

                ' The Replace calls yield "A, " and "C", so the clause reads "AGENCY A,
                ' CaseloadCountUndupFederal C".
                mSQL = mSQL & "AGENCY " & Replace("A.", ".", ", ") & _
                "CaseloadCountUndupFederal " & Replace("C.", ".", "") & vbCrLf

                mSQL = mSQL & "WHERE" & vbCrLf
                mSQL = mSQL & "A.AgencyID = C.EnrollPartAgencyID" & vbCrLf
                ' Limits rows to the federal start month through the current month and to the
                ' fiscal year, so months after the current one sum to zero.
                mSQL = mSQL & "AND C.EnrollPartCYM >= " & msFedStart_CCYYMM & vbCrLf
                mSQL = mSQL & "AND C.EnrollPartCYM <= " & mCurr_CCYYMM & vbCrLf
                mSQL = mSQL & "AND C.FiscalYear = " & msFedYear_CCYY & vbCrLf

                ' The agency filter applies to every branch, so statewide totals are also limited
                ' to that agency when one is given. Single quotes are doubled to keep the literal
                ' intact.
                If Len(AgencyId) > 0 Then
                    mSQL = mSQL & "AND C.EnrollPartAgencyID = '" & Replace(AgencyId, "'", "''") & _
                    "'" & vbCrLf
                End If

                mSQL = mSQL & "GROUP BY" & vbCrLf

                ' Level 1 groups per agency and WIC status; level 2 groups only by status, giving
                ' one statewide row per status.
                Select Case licnt1
                    Case 1
                        mSQL = mSQL & "A.AgencyID," & vbCrLf
                        mSQL = mSQL & "A.Name," & vbCrLf
                        mSQL = mSQL & "C.EnrollPartWICStatus" & vbCrLf
                    Case 2
                        mSQL = mSQL & "C.EnrollPartWICStatus" & vbCrLf

                End Select

            Next licnt1

            ' Column 6 is DecCnt (AgencyID, AgencyName, WICStatus, OctCnt, NovCnt, DecCnt), so
            ' rows sort by agency, then by December count descending.
            mSQL = mSQL & " ORDER BY 1, 6 DESC"


        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Creates four fixed parameters plus two per calendar month. HD1 holds a month-and-year
    ''' heading and HD2 holds a status tag.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Try
            Dim liParams As Integer
            ' 28 slots: four fixed parameters plus 12 months times two.
            Dim lrp() As ReportParameter = Array.CreateInstance(New ReportParameter().GetType, 28)
            lrp(0) = New ReportParameter
            lrp(0).Name = RPTHEADING
            lrp(0).Value = mReportHeading
            lrp(1) = New ReportParameter
            lrp(1).Name = REPORTPERIOD
            ' Uses the full month name and year of the month-end date, for example "Month of March
            ' 2020".
            lrp(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & _
                " " & Year(mMonthEndDate)
            
            lrp(2) = New ReportParameter
            lrp(2).Name = ENDOFLISTING
            lrp(2).Value = "Y"
            lrp(3) = New ReportParameter
            lrp(3).Name = USERNAME
            lrp(3).Value = mStaffMember

            liParams = 4
            Dim lsYear As String

            For liCntr As Integer = 1 To 12

                lrp(liParams) = New ReportParameter
                lrp(liParams).Name = UCase(MonthName(liCntr, True)) & HD1_SUFFIX

                ' Oct to Dec use the start year's last two digits, and other months add one. For
                ' "201910", JAN becomes "JAN 20". For a start in 2000, "00" + 1 gives 1, padded to
                ' "01".
                Dim lsYr As String = IIf((liCntr > 9), Mid(msFedStart_CCYYMM, 3, 2), Mid(msFedStart_CCYYMM, 3, 2) + 1)
                lsYr = lsYr.PadLeft(2, "0"c)

                lrp(liParams).Value = UCase(MonthName(liCntr, True)) & " " & lsYr
                

                liParams = liParams + 1

                lrp(liParams) = New ReportParameter
                lrp(liParams).Name = UCase(MonthName(liCntr, True)) & HD2_SUFFIX

                Dim lsMonthName As String = CStr(liCntr)
                lsMonthName = lsMonthName.PadLeft(2, "0"c)

                ' Builds the CCYYMM the month falls on, for example "202001" for January after a
                ' 201910 start, so it can be compared with the current month.
                lsYear = IIf((liCntr > 9), Left(msFedStart_CCYYMM, 4), Left(msFedStart_CCYYMM, 4) + 1) & lsMonthName

                ' Months later than the current month get an empty tag.
                If lsYear <= CLng(mCurr_CCYYMM) Then

                    ' Checked in this order: closed-out months (at or before the close-out month)
                    ' get "C/O", the prior 30-day month gets "30DY", the current issue month gets
                    ' "ISSD", and any other month gets an empty string.
                    lrp(liParams).Value = IIf((CInt(lsYear) <= mCloseOutMothCCYYMM), "C/O", _
                                          IIf(CInt(lsYear) = mPriorMonth30DayCCYYMM, "30DY", _
                                              IIf(CInt(lsYear) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
                Else
                    lrp(liParams).Value = ""
                End If

                liParams = liParams + 1

            Next

            CreateReportParameters = lrp

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Runs mSQL and returns a new data set whose single table has fixed columns, so the report
    ''' sees the same schema whatever types the query returns.
    ''' </summary>
    Private Function GetDataSet() As DataSet
        Try
            Dim ds As DataSet
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim DSReturnDataSet As DataSet
            Dim DTReturnTable As DataTable
            Dim iCntr As Integer


            Try
                ' The table is renamed to the name the report layout expects, and the returned
                ' copy uses the same name.
                ds = DBHelper.ExecuteDataSet(mSQL)
                ds.Tables(0).TableName = "EnrollmentUndup_ttx"
                mReportData.ReportName = msREPORT_NAME

                '-- create new dataset for expicit control on column size
                DSReturnDataSet = New DataSet

                '-- create new datatable for expicit control on column size
                DTReturnTable = New DataTable
                DTReturnTable.TableName = "EnrollmentUndup_ttx"


                '-- agencyid column
                dc = New DataColumn
                ' MaxLength caps the text columns at 3, 50 and 1 characters; a longer value raises
                ' an error when assigned in the copy loop.
                dc.ColumnName = "AgencyId"
                dc.DataType = GetType(System.String)
                dc.MaxLength = 3
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "AgencyName"
                dc.DataType = GetType(System.String)
                dc.MaxLength = 50
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "WicStatus"
                dc.DataType = GetType(System.String)
                dc.MaxLength = 1
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                ' The twelve count columns follow the federal-year order Oct to Sep, matching the
                ' SQL aliases.
                dc.ColumnName = "OctCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "NovCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "DecCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "JanCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "FebCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "MarCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "AprCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "MayCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "JunCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "JulCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "AugCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)
                dc = New DataColumn

                dc.ColumnName = "SepCnt"
                dc.DataType = GetType(System.Int32)
                DTReturnTable.Columns.Add(dc)

                ' Each target column is filled from the source column of the same name; DataTable
                ' name lookup ignores case when there is no exact match, so "WicStatus" reads the
                ' "WICStatus" result column.
                For Each lRow As DataRow In ds.Tables(0).Rows
                    ' Loop through the columns and load the return
                    ' table from the dataset.
                    dr = DTReturnTable.NewRow

                    ' ... for each row in source data,
                    For iCntr = 0 To ds.Tables(0).Columns.Count - 1
                        dr(DTReturnTable.Columns(iCntr).ColumnName) =
                           lRow(DTReturnTable.Columns(iCntr).ColumnName)
                    Next
                    DTReturnTable.Rows.Add(dr)
                Next

                DSReturnDataSet.Tables.Add(DTReturnTable)

                Return DSReturnDataSet

            Catch exSQL As Exception
                Throw exSQL

            End Try

        Finally
            ' Runs whether the query succeeds or throws. The shared connection is left open while
            ' a transaction is in progress.
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function
End Class
