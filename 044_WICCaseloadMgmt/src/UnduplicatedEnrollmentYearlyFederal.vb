' Builds the yearly federal unduplicated enrollment report by aggregating
' CaseloadCountUndupFederal rows for one federal fiscal year into a uniquely named table, then
' handing its single row and a set of heading parameters to a ReportData object. GetReportData
' first fixes the current month, federal start date and fiscal year, either from the process
' control values during month end or from the selected year-month otherwise. BuildUnduplicatedSql
' then creates the table named in sTempTable, and CreateReportParameters and GetDataSet read the
' shared date fields and that table. The table must exist before GetDataSet runs, and
' GetReportData drops it in its Finally block once creation has succeeded.
Imports WIC.Database.DBHelper
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Reporting

''' <summary>
''' Reads inherited members such as mProcessControl, mInvokedFrom, mSelectedYearMonth,
''' mMonthEndDate, mReportHeading and mStaffMember; no method in this class assigns them.
''' </summary>
Public Class UnduplicatedEnrollmentYearlyFederal
    Inherits CaseLoadReportBase


    Private msStateYear_CCYY As String
    Private msSelectedCCYYMM As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msMonthEndCODate As String
    ''' <summary>
    ''' Upper bound, as CCYYMM text, for the months counted in BuildUnduplicatedSql and for the
    ''' month statuses in CreateReportParameters.
    ''' </summary>
    Private msCurr_CCYYMM As String
    ''' <summary>
    ''' Four-digit fiscal year used to filter CaseloadCountUndupFederal.FiscalYear.
    ''' </summary>
    Private msFedYear_CCYY As String
    ''' <summary>
    ''' Date text from which BuildUnduplicatedSql derives the twelve monthly column values by adding
    ''' months and years.
    ''' </summary>
    Private msFedStartDate As String
    ''' <summary>
    ''' CCYYMM text whose first four characters supply the year values used in the HD1 and HD2
    ''' parameters.
    ''' </summary>
    Private msFedStart_CCYYMM As String
    Private mlCO_CCYYMM As Long
    Private mlISSD_CCYYMM As Long
    Private ml30DY_CCYYMM As Long
    Private msReportType As String
    Private mbInvokedByMonthEnd As Boolean
    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String
    ''' <summary>
    ''' Filled with parameters and data by GetReportData and returned to the caller.
    ''' </summary>
    Private mReportData As New wic.reporting.ReportData
    Private msMonthEndDate As String

    ''' <summary>
    ''' Name of the table created per run; set in GetReportData and used by GetDataSet and
    ''' DropTemptable.
    ''' </summary>
    Private sTempTable As String

    ''' <summary>
    ''' Assigned to mReportData.ReportName in GetDataSet.
    ''' </summary>
    Private Const msREPORT_NAME As String = "UndupEnrollmentFed.rpt"

    'Constants for field names
    Private Const sA As String = "A."
    ''' <summary>
    ''' Only used after its dot is removed, giving the table alias C that the generated SQL refers
    ''' to.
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

    ''' <summary>
    ''' These strings are the names the report looks up, so they must match its parameter names.
    ''' </summary>
    Private Const RPTHEADINGPARAMETER As String = "RPTHEADING"
    Private Const REPORTPERIODPARAMETER As String = "REPORTPERIOD"
    Private Const ENDOFLISTINGPARAMETER As String = "ENDOFLISTING"
    Private Const HD1_SUFFIXPARAMETER As String = "HD1"
    Private Const HD2_SUFFIXPARAMETER As String = "HD2"
    Private Const USERNAME As String = "USERNAME"

    Public Function GetReportData() As WIC.Reporting.ReportData
        Dim bTableCreated As Boolean = False
        Try

            ' Runs before any process control value is read, so those values are expected to be
            ' ready after this call.
            PopulateDateValues()

            mlCO_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM
            mlISSD_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            ml30DY_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM
            msMonthEndCODate = mProcessControl.CloseMonthEndDate
            ' For a month-end run the federal year values come straight from the process control;
            ' otherwise they are derived from the selected year-month.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
                msFedYear_CCYY = mProcessControl.FederalYear
            Else
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = mSelectedYearMonth
                msFedStartDate = WIC.Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                msFedStart_CCYYMM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
                ' A selected month of October or later belongs to the next fiscal year: 202311
                ' gives 2024, while 202305 gives 2023.
                If CType(Right(mSelectedYearMonth, 2), Integer) >= 10 Then
                    msFedYear_CCYY = CStr(CDbl(Left(mSelectedYearMonth, 4)) + 1)
                Else
                    msFedYear_CCYY = Left(mSelectedYearMonth, 4)
                End If
            End If
            ' The GUID in "N" format is 32 hex digits without hyphens, so each run gets its own
            ' table name.
            sTempTable = "dbo.CASE002_" & Guid.NewGuid().ToString("N")
            Call BuildUnduplicatedSql(sTempTable)
            ' Set only after the table has been created, so the Finally block never tries to drop
            ' a table that does not exist.
            bTableCreated = True
            mReportData.SetReportParameters(CreateReportParameters)
            mReportData.SetReportData(GetDataSet)

            Return mReportData
        Catch ex As Exception
            Throw ex
        Finally
            If bTableCreated Then
                ' Runs after the parameters and data have been read, whether they succeeded or
                ' threw.
                DropTemptable()
            End If
        End Try
    End Function

    Private Sub BuildUnduplicatedSql(ByVal sTempTable As String)
        ' Inside this method sA and sP are local arrays indexed 1 to 12, hiding the class
        ' constants of the same names; index 0 is unused.
        Dim sA(12) As String
        Dim sP(12) As String
        Dim iCNT As Integer
        Dim sSQL As String
        Dim iColumnNumber As Integer
        Dim iMonthCount As Integer
        Dim iMonth As String

        Try

            ' Indexes 1 to 3 get October to December and 4 to 12 get January to September, e.g.
            ' sA(1) is "OctEnrCnt" and sP(12) is "SepRptCnt".
            For iCNT = 1 To 3
                sA(iCNT) = MonthName(iCNT + 9, True) & sENRCNT_SUFFIX
                sP(iCNT) = MonthName(iCNT + 9, True) & sRPTCNT_SUFFIX
            Next iCNT
            For iCNT = 4 To 12
                sA(iCNT) = MonthName(iCNT - 3, True) & sENRCNT_SUFFIX
                sP(iCNT) = MonthName(iCNT - 3, True) & sRPTCNT_SUFFIX
            Next iCNT

            sSQL = " SELECT " & vbCrLf

            iMonthCount = 0

            ' Column n compares against the month n-1 months after the federal start date. The
            ' year is the start year for the first three columns and the next year after that.
            ' With a start in October 2023, column 1 is 202310, column 3 is 202312 and column 4 is
            ' 202401.
            For iColumnNumber = 1 To 12
                If iColumnNumber > 3 Then
                    iMonthCount = 1
                End If
                iMonth = Month(DateAdd("m", iColumnNumber - 1, msFedStartDate))
                iMonth = iMonth.PadLeft(2, "0"c)

                sSQL = sSQL & "SUM((CASE WHEN (C.EnrollPartCYM = '" & Year(DateAdd("yyyy", iMonthCount, msFedStartDate)) & iMonth & "' " & vbCrLf
                ' A month later than msCurr_CCYYMM never matches, so its sum is 0 for every row.
                sSQL = sSQL & "                AND C.EnrollPartCYM <= '" & msCurr_CCYYMM & "') " & vbCrLf
                sSQL = sSQL & "          THEN 1 " & vbCrLf
                sSQL = sSQL & "          ELSE 0" & vbCrLf
                sSQL = sSQL & "     END)" & vbCrLf
                sSQL = sSQL & ") AS " & sA(iColumnNumber) & vbCrLf
                ' The enrolled list always ends in a comma because the reported columns follow it.
                sSQL = sSQL & "," & vbCrLf
            Next iColumnNumber
            iMonthCount = 0

            ' Same month layout as the enrolled loop, applied to ReportedPartCYM.
            For iColumnNumber = 1 To 12
                If iColumnNumber > 3 Then
                    iMonthCount = 1
                End If
                iMonth = Month(DateAdd("m", iColumnNumber - 1, msFedStartDate))
                iMonth = iMonth.PadLeft(2, "0"c)

                sSQL = sSQL & "SUM((CASE WHEN (C.ReportedPartCYM = '" & Year(DateAdd("yyyy", iMonthCount, msFedStartDate)) & iMonth & "' " & vbCrLf
                sSQL = sSQL & "                AND C.ReportedPartCYM <= '" & msCurr_CCYYMM & "') " & vbCrLf
                sSQL = sSQL & "          THEN 1 " & vbCrLf
                sSQL = sSQL & "          ELSE 0" & vbCrLf
                sSQL = sSQL & "     END)" & vbCrLf
                sSQL = sSQL & ") AS " & sP(iColumnNumber) & vbCrLf
                ' Omitting the comma after the last column keeps the select list valid before
                ' INTO.
                If iColumnNumber <> 12 Then
                    sSQL = sSQL & "," & vbCrLf
                End If
            Next iColumnNumber

            ' With no GROUP BY, the query yields exactly one row. If no rows match the fiscal
            ' year, SQL Server returns NULL for each SUM.
            sSQL = sSQL & " INTO " & sTempTable & " FROM " & vbCrLf
            sSQL = sSQL & "CaseloadCountUndupFederal " & Replace(sC, ".", "") & vbCrLf
            sSQL = sSQL & "WHERE" & vbCrLf
            sSQL = sSQL & "C.FiscalYear = '" & msFedYear_CCYY & "'" & vbCrLf

            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only outside a transaction, so an open transaction keeps
            ' its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns 28 parameters: three fixed ones, two for each calendar month and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As Wic.Reporting.ReportParameter()
        Dim iNumberOfParameters As Integer
        Dim rptPage As New WIC.Reporting.ReportParameter
        Dim rptParameters() As WIC.Reporting.ReportParameter = _
            CType(Array.CreateInstance(rptPage.GetType, 28), WIC.Reporting.ReportParameter())
        Dim strCCYY As String
        Dim iMonCNT As Integer
        Dim strMonth As String


        rptParameters(0) = New WIC.Reporting.ReportParameter
        rptParameters(0).Name = RPTHEADINGPARAMETER
        rptParameters(0).Value = mReportHeading

        rptParameters(1) = New WIC.Reporting.ReportParameter
        rptParameters(1).Name = REPORTPERIODPARAMETER
        ' Gives a value such as "Month of March 2024" from mMonthEndDate.
        rptParameters(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) _
                                        & " " & Year(mMonthEndDate)

        rptParameters(2) = New WIC.Reporting.ReportParameter
        rptParameters(2).Name = ENDOFLISTINGPARAMETER
        rptParameters(2).Value = "Y"

        iNumberOfParameters = 3




        ' Loops over calendar months January to December, not federal order; each pass adds one
        ' HD1 and one HD2 parameter, filling slots 3 to 26.
        For iMonCNT = 1 To 12
            rptParameters(iNumberOfParameters) = New WIC.Reporting.ReportParameter
            rptParameters(iNumberOfParameters).Name = UCase(MonthName(iMonCNT, True)) & HD1_SUFFIXPARAMETER
            ' For October to December this uses the two year digits of msFedStart_CCYYMM,
            ' otherwise that number plus one. A start of 202310 gives "OCT 23" and "JAN 24".
            strMonth = IIf(iMonCNT > 9, Mid(msFedStart_CCYYMM, 3, 2), CDbl(Mid(msFedStart_CCYYMM, 3, 2)) + 1).ToString.PadLeft(2, "0"c)
            rptParameters(iNumberOfParameters).Value = UCase(MonthName(iMonCNT, True)) & " " & strMonth
            iNumberOfParameters = iNumberOfParameters + 1

            rptParameters(iNumberOfParameters) = New WIC.Reporting.ReportParameter
            rptParameters(iNumberOfParameters).Name = UCase(MonthName(iMonCNT, True)) & HD2_SUFFIXPARAMETER
            ' Builds the CCYYMM value for the month in the same way, e.g. 202310 for October and
            ' 202401 for January with a 202310 start.
            strCCYY = IIf(iMonCNT > 9, Left(msFedStart_CCYYMM, 4), CDbl(Left(msFedStart_CCYYMM, 4)) + 1) & CType(iMonCNT, String).PadLeft(2, "0"c)
            ' Months after the current month get an empty status.
            If strCCYY > CLng(msCurr_CCYYMM) Then
                rptParameters(iNumberOfParameters).Value = ""
            Else
                ' Checked in order: close-out first, then the prior 30-day month, then the issue
                ' month. Suppose close-out is 202401, the prior month is 202402 and the issue
                ' month is 202403. Then January gives C/O, February gives 30DY, March gives ISSD
                ' and later months give "".
                rptParameters(iNumberOfParameters).Value = IIf(CInt(strCCYY) <= mCloseOutMothCCYYMM, "C/O", IIf(CInt(strCCYY) = mPriorMonth30DayCCYYMM, "30DY", IIf(CInt(strCCYY) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
            End If
            iNumberOfParameters = iNumberOfParameters + 1
        Next iMonCNT

        rptParameters(27) = New WIC.Reporting.ReportParameter
        rptParameters(27).Name = USERNAME
        rptParameters(27).Value = mStaffMember


        Return rptParameters
    End Function

    ''' <summary>
    ''' Copies the table's row into a new DataSet whose columns are Integer and run from July to
    ''' June.
    ''' </summary>
    Private Function GetDataSet() As DataSet
        Try

            'Return a new DataSet.
            Dim dsRPT As DataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & sTempTable)
            Dim colData As DataColumn
            Dim rowData As DataRow
            Dim rptDataset As DataSet
            Dim rptDatatable As DataTable
            Dim columnNumber As Integer
            Dim tempRow As DataRow
            ' Only the copy built below is returned, so this renaming does not reach the report.
            dsRPT.Tables(0).TableName = "UndupEnrollmentFed_ttx"
            mReportData.ReportName = msREPORT_NAME

            rptDataset = New DataSet
            rptDatatable = New DataTable
            rptDatatable.TableName = "UndupEnrollmentFed_ttx"


            'Build DataTable
            colData = New DataColumn
            colData.ColumnName = "JulEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "AugEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "SepEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "OctEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "NovEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "DecEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "JanEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "FebEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "MarEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "AprEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "MayEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "JunEnrCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "JulRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "AugRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "SepRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "OctRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "NovRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "DecRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "JanRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "FebRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "MarRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "AprRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "MayRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            colData = New DataColumn
            colData.ColumnName = "JunRptCnt"
            colData.DataType = GetType(Integer)
            rptDatatable.Columns.Add(colData)

            For Each rowData In dsRPT.Tables(0).Rows
                tempRow = rptDatatable.NewRow()
                ' The loop index runs over the source columns, but each name is taken from the
                ' target table at that index. The source must therefore have no more columns than
                ' the 24 defined here, and each target name must exist in the source.
                For columnNumber = 0 To dsRPT.Tables(0).Columns.Count - 1
                    tempRow(rptDatatable.Columns(columnNumber).ColumnName) = rowData(rptDatatable.Columns(columnNumber).ColumnName)
                Next


                rptDatatable.Rows.Add(tempRow)
            Next
            rptDataset.Tables.Add(rptDatatable)
            Return rptDataset
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Removes the table created by BuildUnduplicatedSql; it is called from GetReportData only
    ''' after that creation succeeded.
    ''' </summary>
    Private Sub DropTemptable()
        Try

            Dim strSql As String = "DROP TABLE " & sTempTable

            DBHelper.ExecuteNonQuery(strSql)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


End Class
