Imports System.Data.SqlClient
Imports WIC.Common.Utilities
Imports WIC.Common
Imports WIC.Reporting


''' <summary>
''' Produces the statewide yearly report of unduplicated enrollments and reported caseload
''' counts, one enrollment and one reported column per fiscal month, along with the report
''' parameters for the headings.
''' </summary>
Public Class UnduplicatedEnrollmentYearlyState
    Inherits CaseLoadReportBase
    Private msStateYear_CCYY As String           ' mProcessControl.StateYear
    Private msSelectedCCYYMM As String
    Private msPrinter As String
    Private miReportDest As Int32
    Private msReportLocation As String
    Private msMonthEndCODate As String           'The month-end-co-date (selected-co-year and selected-co-month)
    Private msCurr_CCYYMM As String              'mProcessControl.CurrentMonthEndDateYYYYMM
    Private msStateStart_CCYYMM As String        'State start month-year
    Private mlCO_CCYYMM As Long                  'Specified closeout-month
    Private mlISSD_CCYYMM As Long                'Current issuance-month
    Private ml30DY_CCYYMM As Long                'Prior month's 30-day enrollments-month
    Private msReportType As String               'Typically MV_ Month validation note, CO_ CloseOut note
    Private msMonthEndDate As String             'The selected month end date mMonthEndDate
    Private msStateStartDate As String
    Private mbInvokedByMonthEnd As Boolean
    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String
    Private msTempTable As String
    Private mReportData As New ReportData


    ' The string values for the columns  

    ' Alias table names     
    Private Const sA As String = "A." ' Enrollment
    Private Const sC As String = "C." ' Caseload.
    Private Const sP As String = "P." ' Participant
    Private Const sS As String = "S." ' Staff 

    Private Const sTOTA As String = "TOTA."      ' Alias for the UnduplicatedEnrollment Table.

    Private Const sAVGCNT As String = "AvgCnt"
    Private Const sWICStatus As String = "WICStatus"
    Private Const sAGENCYNAME = "AgencyName"
    Private Const sAgencyID = "AgencyID"
    Private Const sServiceSiteName As String = "ServiceSiteName"
    Private Const sServiceSiteID As String = "ServiceSiteID"
    Private Const sPriority As String = "Priority"

    Private Const sWICSTATUS_GROUP_WOMEN As String = "'W'"          ' Default Wic status group for Empty report

    Private Const sDEFAULT_AGENCYID As String = "'ZZZ'"          ' Default agency id for Empty report
    Private Const sDEFAULT_SERVICESITEID As String = "'ZZZ'"          ' Default service site id for Empty report

    Private Const sCNT_SUFFIX As String = "Cnt"
    Private Const sENRCNT_SUFFIX As String = "EnrCnt"
    Private Const sRPTCNT_SUFFIX As String = "RptCnt"


    ' Report Parameters
    Private Const RPTHEADINGPARAMETER As String = "RPTHEADING"
    Private Const REPORTPERIODPARAMETER As String = "REPORTPERIOD"
    Private Const ENDOFLISTINGPARAMETER As String = "ENDOFLISTING"
    Private Const HD1_SUFFIXPARAMETER As String = "HD1"
    Private Const HD2_SUFFIXPARAMETER As String = "HD2"
    Private Const USERNAME As String = "USERNAME"
    Private Const msREPORT_NAME As String = "UndupEnrollmentSt.rpt"


    ' ----------------------------------------------------------------------------------------------
    ' PURPOSE: Create and return the Report Data 
    '
    ' INPUTS:
    '	None (uses the class-level values)
    '
    ' RETURNS:
    '	Returns the report data with its parameters and dataset
    '    to the Reporting object
    '==============================================================================
    Public Function GetReportData() As ReportData

        PopulateDateValues()

        ' A month-end run takes every date from the process control. Any other run derives the
        ' state start and year from the selected year-month.
        If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
            msMonthEndDate = mMonthEndDate
            msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            msStateStartDate = mProcessControl.StateCurrentYearStartDate
            msStateStart_CCYYMM = CStr(DateAndTime.Year(msStateStartDate)) & CStr(DateAndTime.Month(msStateStartDate)).PadLeft(2, "0"c)
            msStateYear_CCYY = mProcessControl.StateYear
        Else

            msMonthEndDate = mMonthEndDate
            msStateStartDate = WIC.Common.Utilities.DetermineStateStartDate(mProcessControl.StateCurrentYearStartDate, mSelectedYearMonth)
            msStateStart_CCYYMM = WIC.Common.Utilities.DetermineStateStart_CCYYMM(msStateStartDate, mSelectedYearMonth)
            ' The state year is the year the fiscal year ends in. A start of 200707 gives
            ' "2008", which the SQL then matches against FiscalYear.
            msStateYear_CCYY = CStr(CDbl(Left(msStateStart_CCYYMM, 4)) + 1)
            msCurr_CCYYMM = mSelectedYearMonth

        End If

        ' The order matters. The SELECT ... INTO creates this run's own table, GetDataSet reads
        ' it, and DropTemptable removes it, also when a later step fails.
        msTempTable = "dbo.CASE001_" & Guid.NewGuid().ToString("N")
        BuildUnduplicatedSql(msTempTable)
        Try
            mReportData.SetReportParameters(CreateReportParameters())
            mReportData.SetReportData(GetDataSet)
        Finally
            DropTemptable()
        End Try
        Return mReportData

    End Function


    ' ----------------------------------------------------------------------------------------------
    ' PURPOSE: Create the Unduplicated Sql statement
    '
    ' Assumes:
    '	None
    '
    ' INPUTS:
    ' (Via Class-Level Vars):
    ' ----------------------------------------------------------------------------------------------
    Private Sub BuildUnduplicatedSql(ByVal sTempTable As String)
        Dim iFiscalMO As Integer    ' fiscal month in sequence from Jul(1) to Jun(12)
        Dim iStartYear_CCYY As Integer
        Dim iEndYear_CCYY As Integer
        Dim iCurrentYear_CCYY As Integer
        Dim dStudyEndDate As Date             'the month end date for the study month passed in (just less than current month)
        ' Only indexes 1 to 12 are used. Index 0 is left empty so the index equals the fiscal
        ' month.
        Dim sEnrCntField(12) As String
        Dim sRptCntField(12) As String
        Dim sFiscalMonth As String
        Dim sSQL As String
        Dim iEnrollYear As Integer

        Try
            ' Set up the field naming aliases for the YEAR enrollment and reported counts
            For iFiscalMO = 1 To 6     ' for month names: Jul-Dec
                ' The aliases assume fiscal month 1 is July, whatever month msStateStartDate
                ' holds. MonthName follows the current culture, so the alias text can vary,
                ' although GetDataSet copies the values by position.
                sEnrCntField(iFiscalMO) = Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO + 6, True) & sENRCNT_SUFFIX
                sRptCntField(iFiscalMO) = Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO + 6, True) & sRPTCNT_SUFFIX
            Next

            For iFiscalMO = 7 To 12    ' for month names: Jan-Jun
                sEnrCntField(iFiscalMO) = Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO - 6, True) & sENRCNT_SUFFIX
                sRptCntField(iFiscalMO) = Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO - 6, True) & sRPTCNT_SUFFIX
            Next

            ' Build the body of the query
            sSQL = " SELECT " & vbCrLf    ' reset sSQL to the SELECT clause.
            iEnrollYear = 0

            ' Set the enrollment conditions for the twenty-four individual Year cases (12 for enrollments, 12 for case counts)   
            For iFiscalMO = 1 To 12  'Enrollments

                'when iFiscalMO > 6, we will lookup the NEXT YEAR (passing iEnrollYear through the DateAdd function)
                'then pad the string, if need be

                If iFiscalMO > 6 Then iEnrollYear = 1

                ' The month comes from adding months to the state start date, and the year
                ' from adding 0 or 1 years. For a start of 2007-07-01, fiscal month 1 gives
                ' "200707" and fiscal month 7 gives "200801".
                sFiscalMonth = Microsoft.VisualBasic.DateAndTime.Month(DateAdd("m", iFiscalMO - 1, msStateStartDate)).ToString
                sFiscalMonth = sFiscalMonth.PadLeft(2, "0"c)

                sSQL = sSQL & "SUM((CASE WHEN (" & sC & "EnrollPartCYM = '" & _
                    DateAndTime.Year(DateAdd("yyyy", iEnrollYear, msStateStartDate)) & sFiscalMonth & "' " & vbCrLf
                ' Months after the selected year-month add 0. CCYYMM strings have a fixed
                ' width, so comparing them as text follows calendar order.
                sSQL = sSQL & "                AND " & sC & "EnrollPartCYM <= '" & mSelectedYearMonth & "') " & vbCrLf
                sSQL = sSQL & "          THEN 1 " & vbCrLf
                sSQL = sSQL & "          ELSE 0" & vbCrLf
                sSQL = sSQL & "     END)" & vbCrLf
                sSQL = sSQL & ") AS " & sEnrCntField(iFiscalMO) & vbCrLf
                sSQL = sSQL & "," & vbCrLf

            Next iFiscalMO
            ' Reset so the reported-count loop starts again in the first calendar year of the
            ' fiscal year.
            iEnrollYear = 0

            For iFiscalMO = 1 To 12     'Case Counts by Report Month	
                If iFiscalMO > 6 Then iEnrollYear = 1
                sFiscalMonth = Microsoft.VisualBasic.DateAndTime.Month(DateAdd("m", iFiscalMO - 1, msStateStartDate)).ToString
                sFiscalMonth = sFiscalMonth.PadLeft(2, "0"c)

                sSQL = sSQL & "SUM((CASE WHEN (" & sC & "ReportedPartCYM = '" & _
                    DateAndTime.Year(DateAdd("yyyy", iEnrollYear, msStateStartDate)) & sFiscalMonth & "' " & vbCrLf
                sSQL = sSQL & "                AND " & sC & "ReportedPartCYM <= '" & mSelectedYearMonth & "') " & vbCrLf
                sSQL = sSQL & "          THEN 1 " & vbCrLf
                sSQL = sSQL & "          ELSE 0" & vbCrLf
                sSQL = sSQL & "     END)" & vbCrLf
                sSQL = sSQL & ") AS " & sRptCntField(iFiscalMO) & vbCrLf
                ' The enrollment loop always ends each column with a comma because the
                ' reported-count columns follow it. Only the twelfth reported-count column is
                ' left without one, since INTO comes next.
                If iFiscalMO <> 12 Then sSQL = sSQL & "," & vbCrLf   ' Don't put the comma after the last SQL statement. 
            Next iFiscalMO

            sSQL = sSQL & "INTO " & sTempTable & " FROM " & vbCrLf
            sSQL = sSQL & "CaseloadCountUndupState " & Replace(sC, ".", "") & vbCrLf
            sSQL = sSQL & "WHERE" & vbCrLf
            ' There is no GROUP BY, so the temp table always holds exactly one row. When no
            ' caseload rows match the fiscal year, every SUM in that row is NULL rather than
            ' 0.
            sSQL = sSQL & sC & "FiscalYear = '" & msStateYear_CCYY & "'" & vbCrLf

            DBHelper.ExecuteNonQuery(sSQL)

            Exit Sub
        Catch oExcept As Exception
            Throw oExcept
        Finally
            ' The connection is closed only outside a transaction, so an open transaction
            ' keeps its connection for later statements.
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub ' BuildUnduplicatedSql()

    ''' <summary>
    ''' Builds the report parameters: the heading, period, end-of-listing flag, two headings for
    ''' each calendar month, and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim oRpt As New ReportParameter    ' Used to define the array that will be returned.
        ' 28 slots are needed: 3 fixed parameters, 24 month headings (HD1 and HD2 for each of
        ' 12 months) starting at index 3 and ending at 26, and USERNAME at 27.
        Dim arRpt() As ReportParameter = CType(Array.CreateInstance(oRpt.GetType, 28), ReportParameter()) ' Building an array of 28 parameters (0 to 27). 
        Dim index As Integer
        Dim sNextMonth As String
        Dim iFiscalMO As Integer

        arRpt(0) = New ReportParameter
        arRpt(0).Name = RPTHEADINGPARAMETER     ' Set the parameter name.
        arRpt(0).Value = mReportHeading         ' Set the value of the parameter.

        ' This parameter is irrelevant to this report
        arRpt(1) = New ReportParameter
        arRpt(1).Name = REPORTPERIODPARAMETER   ' Set the parameter name.
        arRpt(1).Value = "Month of " & DateAndTime.MonthName(DateAndTime.Month(mMonthEndDate), False) _
                        & " " & CStr(DateAndTime.Year(mMonthEndDate))

        ' This parameter is irrelevant to this report
        arRpt(2) = New ReportParameter
        arRpt(2).Name = ENDOFLISTINGPARAMETER   ' Set the parameter name.
        arRpt(2).Value = "Y"                    ' Set the value of the parameter.

        index = 3
        ' Here iFiscalMO runs in calendar order, so 1 is January.
        For iFiscalMO = 1 To 12     ' for month names: Jan-Dec
            arRpt(index) = New ReportParameter()
            ' The parameter names (for example "JANHD1") must match the names the report file
            ' expects. They come from MonthName, which depends on the current culture.
            arRpt(index).Name = UCase(Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO, True)) & HD1_SUFFIXPARAMETER
            ' The HD1 heading is the month abbreviation plus a two-digit year taken from
            ' characters 3-4 of the CCYYMM start. For a start of 200707, JUL through DEC show
            ' "07" and JAN through JUN show "08".
            sNextMonth = IIf(iFiscalMO > 6, Mid(msStateStart_CCYYMM, 3, 2), CDbl(Mid(msStateStart_CCYYMM, 3, 2)) + 1).ToString.PadLeft(2, "0"c)
            arRpt(index).Value = UCase(Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO, True)) & " " & sNextMonth
            index += 1

            arRpt(index) = New ReportParameter()
            arRpt(index).Name = UCase(Microsoft.VisualBasic.DateAndTime.MonthName(iFiscalMO, True)) & HD2_SUFFIXPARAMETER
            ' The HD2 key is a full CCYYMM value. Jul-Dec use the start year and Jan-Jun use
            ' the following year, so a start of 200707 gives JUL = 200707 and JAN = 200801.
            sNextMonth = CStr(IIf(iFiscalMO > 6, Left(msStateStart_CCYYMM, 4), CDbl(Left(msStateStart_CCYYMM, 4)) + 1) & CStr(iFiscalMO).PadLeft(2, "0"c))
            ' Only months up to the current CCYYMM get a status label. Later months in the
            ' fiscal year are left blank.
            If CDbl(sNextMonth) <= CLng(msCurr_CCYYMM) Then
                ' The tests run in order, so a month at or before the close-out month is
                ' always "C/O", even if it also equals the 30-day or issuance month. A month
                ' that matches none of the three gets a blank heading.
                arRpt(index).Value = IIf(CInt(sNextMonth) <= mCloseOutMothCCYYMM, "C/O", _
                                                IIf(CInt(sNextMonth) = mPriorMonth30DayCCYYMM, "30DY", _
                                                    IIf(CInt(sNextMonth) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
            Else
                arRpt(index).Value = ""   ' trailing month not valid to produce a report  
            End If
            index += 1
        Next iFiscalMO

        arRpt(27) = New ReportParameter
        arRpt(27).Name = USERNAME
        arRpt(27).Value = mStaffMember
        Return arRpt

    End Function


    ''' <summary>
    ''' Reads the single-row temp table into a new table with fixed Int32 columns, keeping the
    ''' report's fixed layout.
    ''' </summary>
    Private Function GetDataSet() As DataSet
        ' The Dataset is returned as the result of a "SELECT * FROM xxx"
        ' The column names from the RS are the display text on the report. 
        Dim dsUndupEnroll_tt As DataSet
        Try
            dsUndupEnroll_tt = DBHelper.ExecuteDataSet("SELECT * FROM " & msTempTable)
            dsUndupEnroll_tt.Tables(0).TableName = "UndupEnrollmentSt_ttx"  ' The table name MUST match the field name in the RPT. 
            mReportData.ReportName = msREPORT_NAME  'Set at the base level within the parameters

            ' Create new dataset. Add a table. 
            Dim dsUndupEnroll_tt_Final As New DataSet()
            Dim tableNew As New DataTable()
            tableNew.TableName = "UndupEnrollmentSt_ttx"

            ' Create twenty-four columns
            Dim column As DataColumn

            ' new table columns will be based on a legacy "fixed-width" report - keep as is
            column = New DataColumn()
            column.ColumnName = "JulEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "AugEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "SepEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "OctEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "NovEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "DecEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "JanEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "FebEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "MarEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "AprEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "MayEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "JunEnrCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "JulRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "AugRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "SepRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "OctRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "NovRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "DecRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "JanRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "FebRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "MarRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "AprRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "MayRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            column = New DataColumn()
            column.ColumnName = "JunRptCnt"
            column.DataType = GetType(System.Int32)
            tableNew.Columns.Add(column)

            ' Create new row
            Dim row As DataRow

            ' Values are copied by position, not by name, so the SELECT in
            ' BuildUnduplicatedSql must list its 24 columns in the same order as the columns
            ' above: enrollments Jul through Jun, then reported counts Jul through Jun. A
            ' source table with more than 24 columns would index past the end of the new row.
            For Each r As DataRow In dsUndupEnroll_tt.Tables(0).Rows
                row = tableNew.NewRow()
                For i As Integer = 0 To dsUndupEnroll_tt.Tables(0).Columns.Count - 1 ' copy each field of the row
                    row(i) = r(i)
                Next
                tableNew.Rows.Add(row)
            Next

            ' Add the table to the dataset
            dsUndupEnroll_tt_Final.Tables.Add(tableNew)
            Return dsUndupEnroll_tt_Final

        Catch oExcept As Exception
            Throw oExcept
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function ' GetDataSet()

    ' -------------------------------------------------------------------------------------------------
    ' PURPOSE: Drop the temporary table created for reporting purposes
    '
    ' INPUTS:
    '	None
    '===================================================================================================
    Private Sub DropTemptable()
        Dim sSQL As String          'SQL for dropping the temporary table

        Try
            sSQL = "DROP TABLE " & msTempTable
            DBHelper.ExecuteNonQuery(sSQL)

            Exit Sub
        Catch oExcept As Exception
            Throw oExcept
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub 'DropTemptable

End Class 'UnduplicatedEnrollmentYearlyState
