Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports WIC.ServiceAgents
Imports WIC.Reporting


''' <summary>
''' Fills a copy of the budget template for one fund and leaves it open in Excel. Set every
''' property, then call BuildXLS once per instance; the Finally block in BuildXLS sets the Excel
''' field to Nothing, so a second call fails.
''' </summary>
Public Class ExcelFundBudget
    Private Const DBQualifier As String = "dbo."
    Public Const FundP1 As String = "Budget Worksheet"
    Public Const FundP1CellSheetName As String = "FUNDBGTP1_SHEETNAME"
    Public Const FundP1CellFundName As String = "FUNDBGTP1_FUNDNAME"
    Public Const FundP1CellMthHeading As String = "FUNDBGTP1_MTHHEADING_"
    Public Const FundP1CellBudgetCol As String = "C"
    Public Const FundP1CellOctColumn As String = "D"
    Public Const FundP1CellNovColumn As String = "E"
    Public Const FundP1CellDecColumn As String = "F"
    Public Const FundP1CellJanColumn As String = "G"
    Public Const FundP1CellFebColumn As String = "H"
    Public Const FundP1CellMarColumn As String = "I"
    Public Const FundP1CellAprColumn As String = "J"
    Public Const FundP1CellMayColumn As String = "K"
    Public Const FundP1CellJunColumn As String = "L"
    Public Const FundP1CellJulColumn As String = "M"
    Public Const FundP1CellAugColumn As String = "N"
    Public Const FundP1CellSepColumn As String = "O"
    Public Const FundP1CellPostPeriodCol As String = "P"

    '  Excel spreadsheet variables
    Private mExcelApplication As New Excel.Application                    ' Defines operating instance of Excel
    Private mExcelFilename As String                            ' String for the full path \ filename
    ''' <summary>
    ''' Indexed by STMTROWID. The writer loops read only 1 to 100, so row 0 is stored but never
    ''' written, and a STMTROWID above 100 raises IndexOutOfRangeException during retrieval.
    ''' </summary>
    Private mBudgetAmt(100) As String
    Private mPostPeriodAmt(100) As String
    ''' <summary>
    ''' The second index is ACCTGPERIOD, 1 to 12, taken as the calendar month. A period above 12
    ''' raises IndexOutOfRangeException.
    ''' </summary>
    Private mJournalAmt(100, 12) As String
    '  Structures to accumulate data into
    Private mFundBudget As FundBudgetStruct
    Private Structure FundBudgetStruct
        Dim FundID As String
        Dim FundName As String
        Dim XLSName As String           ' Name of the Template spreadsheet
        Dim XLSPath As String           ' Path to the Template spreadsheet
        Dim XLSDest As String           ' Path to the destination
        Dim FiscalYear As String
        Dim FedStartDateCYM As String
        Dim FedEndDateCYM As String
        Dim AccountingPeriod As String
    End Structure

    ''' <summary>
    ''' Every setter trims its value, so assigning Nothing to any of these properties throws
    ''' NullReferenceException.
    ''' </summary>
    Public Property FundID() As String
        Get
            Return mFundBudget.FundID
        End Get
        Set(ByVal value As String)
            mFundBudget.FundID = value.Trim
        End Set
    End Property

    Public Property FundName() As String
        Get
            Return mFundBudget.FundName
        End Get
        Set(ByVal value As String)
            mFundBudget.FundName = value.Trim
        End Set
    End Property

    Public Property AccountingPeriod() As String
        Get
            Return mFundBudget.AccountingPeriod
        End Get
        Set(ByVal value As String)
            mFundBudget.AccountingPeriod = value.Trim
        End Set
    End Property

    Public Property XLSName() As String
        Get
            Return mFundBudget.XLSName
        End Get
        Set(ByVal value As String)
            mFundBudget.XLSName = value.Trim
        End Set
    End Property

    Public Property XLSPath() As String
        Get
            Return mFundBudget.XLSPath
        End Get
        Set(ByVal value As String)
            mFundBudget.XLSPath = value.Trim
        End Set
    End Property

    Public Property XLSDest() As String
        Get
            Return mFundBudget.XLSDest
        End Get
        Set(ByVal value As String)
            mFundBudget.XLSDest = value.Trim
        End Set
    End Property

    Public Property FiscalYear() As String
        Get
            Return mFundBudget.FiscalYear
        End Get
        Set(ByVal value As String)
            mFundBudget.FiscalYear = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Both Fed dates and AccountingPeriod are YYYYMM text, for example 201410 and 201509.
    ''' Left(..., 4) is read as the year, and the queries compare against a four-digit year followed
    ''' by a two-digit period.
    ''' </summary>
    Public Property FedStartDateCYM() As String
        Get
            Return mFundBudget.FedStartDateCYM
        End Get
        Set(ByVal value As String)
            mFundBudget.FedStartDateCYM = value.Trim
        End Set
    End Property

    Public Property FedEndDateCYM() As String
        Get
            Return mFundBudget.FedEndDateCYM
        End Get
        Set(ByVal value As String)
            mFundBudget.FedEndDateCYM = value.Trim
        End Set
    End Property


    Public Sub BuildXLS()
        Try
            ' Get all the data into the structure
            Try
                ' All three queries run before the template is copied, so a failed query leaves no
                ' file behind in XLSDest.
                GetBudgetEntries()
                GetJournalEntries()
                GetPostPeriodEntries()
            Catch ex As Exception
                Throw New ApplicationException("Error encountered retrieving spreadsheet content.", ex)
            End Try

            ' Check that the Source file is where we expect it to be 
            If CopySpreadSheet() Then
                ' This opens the timestamped copy; the template itself is never opened.
                mExcelApplication.Workbooks.Open(mExcelFilename)
                mExcelApplication.Windows(1).Activate()

                ' Put the data from the structure into the spreadsheet
                Try
                    Build_FundBudget_Page1()
                    ' The sheet is selected again because Build_FundBudget_Page1 leaves the last
                    ' written cell selected. C10 is the first data row, STMTROWID 1 plus 9.
                    mExcelApplication.Sheets(FundP1).Select()
                    ' Tidy up the scroll back to the top
                    mExcelApplication.Range("C10").Select()
                    '  Tell Excel to Redraw
                    mExcelApplication.Calculate()
                    '  save the document
                    mExcelApplication.ActiveWorkbook.Save()
                    ' Excel becomes visible only after the save, so the user first sees a workbook
                    ' that is already saved.
                    mExcelApplication.Application.WindowState = Excel.XlWindowState.xlNormal
                    mExcelApplication.Visible = True
                Catch ex As Exception
                    Throw New ApplicationException("Financial report error building Fund Budget spreadsheet.", ex)
                End Try
            Else
                Throw New ApplicationException("Error encountered creating spreadsheet. Destination path not found.")
            End If
        Catch ex As Exception
            ' Clean up anything
            Try
                mExcelApplication.DisplayAlerts = False
                mExcelApplication.Workbooks.Close()
                mExcelApplication.Quit()
            Catch
            End Try
            Throw ex
        Finally
            '  Clean up memory and release objects
            mExcelApplication = Nothing
        End Try
    End Sub

    Private Sub GetBudgetEntries()
        Dim fundBudgetRowIndex As Integer
        Dim sqlText As StringBuilder
        Dim dataset As DataSet
        Try
            sqlText = New StringBuilder
            dataset = New DataSet
            'Get Budget Entries for report
            sqlText.Append("SELECT sla.STMTPAGENBR, sla.STMTROWID, sl.STMTROWDESC, sum(je.TRANAMT) as TotalAmt" & vbCrLf)
            sqlText.Append("  FROM dbo.StatementLineAccount sla," & vbCrLf)
            sqlText.Append("       dbo.StatementLine sl," & vbCrLf)
            sqlText.Append("       dbo.Journal j," & vbCrLf)
            sqlText.Append("       dbo.JournalEntry je" & vbCrLf)
            sqlText.Append("  WHERE sla.STMTID = 33333" & vbCrLf)                                      'STMTID FOR AGENCY BUDGET - FUND DETAIL 
            sqlText.Append("    AND je.FUNDID = " & SqlNumber(FundID) & " " & vbCrLf)
            ' The year and the zero-padded period are joined into text. For example, ACCTGYR 2015
            ' with ACCTGPERIOD 3 gives "201503", which is then compared with the numeric bounds.
            ' Budget rows cover the whole range from FedStartDateCYM to FedEndDateCYM.
            sqlText.Append("    AND (STR(j.ACCTGYR, 4) + dbo.lpad(j.ACCTGPERIOD , 2, '0')) BETWEEN ")
            sqlText.Append(SqlNumber(FedStartDateCYM) & " AND " & SqlNumber(FedEndDateCYM) & vbCrLf)
            sqlText.Append("    AND j.VALUETYPECD = 'B'" & vbCrLf)                                                       'BUDGET ENTRIES
            sqlText.Append("    AND j.JRNLID = je.JRNLID" & vbCrLf)
            sqlText.Append("    AND je.FINACCTCD = sla.FINACCTCD" & vbCrLf)
            sqlText.Append("    AND je.NATURALACCTCD = sla.NATURALACCTCD" & vbCrLf)
            sqlText.Append("    AND sla.STMTID = sl.STMTID" & vbCrLf)
            sqlText.Append("    AND sla.STMTPAGENBR = sl.STMTPAGENBR" & vbCrLf)
            sqlText.Append("    AND sla.STMTROWID = sl.STMTROWID" & vbCrLf)
            sqlText.Append("GROUP BY sla.STMTPAGENBR, sla.STMTROWID, sl.STMTROWDESC")

            dataset = GetReportDataSet(sqlText.ToString)

            For Each tempDataRowView As DataRowView In dataset.Tables(0).DefaultView         ' Roll through each row
                fundBudgetRowIndex = CInt(tempDataRowView.Item("STMTROWID"))
                ' If the statement repeats a STMTROWID on another STMTPAGENBR, the row read last
                ' replaces the earlier amount.
                mBudgetAmt(fundBudgetRowIndex) = tempDataRowView.Item("TotalAmt")
            Next tempDataRowView
            dataset = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetJournalEntries()
        Dim fundBudgetRowIndex As Integer
        Dim acctgPeriodIndex As Integer
        Dim sqlText As StringBuilder
        Dim dataset As DataSet
        Try
            sqlText = New StringBuilder
            dataset = New DataSet
            'Get Journal Entries for report up to the end of the selected period 
            sqlText.Append("SELECT sla.STMTPAGENBR, sla.STMTROWID, sl.STMTROWDESC," & vbCrLf)
            sqlText.Append("       j.ACCTGYR, j.ACCTGPERIOD, SUM(je.TRANAMT) As JournalAmt" & vbCrLf)
            sqlText.Append("  FROM dbo.StatementLineAccount sla," & vbCrLf)
            sqlText.Append("       dbo.StatementLine sl," & vbCrLf)
            sqlText.Append("       dbo.Journal j," & vbCrLf)
            sqlText.Append("       dbo.JournalEntry je" & vbCrLf)
            sqlText.Append(" WHERE sla.STMTID = 33333" & vbCrLf)                                      'STMTID FOR AGENCY BUDGET - FUND DETAIL 
            sqlText.Append("   AND je.FUNDID = " & SqlNumber(FundID) & vbCrLf)
            sqlText.Append("   AND (STR(j.ACCTGYR, 4) + dbo.lpad(j.ACCTGPERIOD , 2, '0')) BETWEEN ")
            ' Actual entries are read only up to AccountingPeriod, so months after it stay blank
            ' on the sheet. AccountingPeriod must use the same YYYYMM form.
            sqlText.Append(SqlNumber(FedStartDateCYM) & " AND " & SqlNumber(AccountingPeriod) & vbCrLf)        'ONLY GET JOURNAL ENTRIES THRU SELECTED PERIOD
            sqlText.Append("   AND j.VALUETYPECD = 'A'" & vbCrLf)                                                      'ACTUAL ENTRIES
            sqlText.Append("   AND j.JRNLID = je.JRNLID" & vbCrLf)
            sqlText.Append("   AND je.FINACCTCD = sla.FINACCTCD" & vbCrLf)
            sqlText.Append("   AND je.NATURALACCTCD = sla.NATURALACCTCD" & vbCrLf)
            sqlText.Append("   AND sla.STMTID = sl.STMTID" & vbCrLf)
            sqlText.Append("   AND sla.STMTPAGENBR = sl.STMTPAGENBR" & vbCrLf)
            sqlText.Append("   AND sla.STMTROWID = sl.STMTROWID" & vbCrLf)
            sqlText.Append("GROUP BY sla.STMTPAGENBR, sla.STMTROWID, sl.STMTROWDESC, j.ACCTGYR, j.ACCTGPERIOD")

            dataset = GetReportDataSet(sqlText.ToString)

            For Each tempDataRowView As DataRowView In dataset.Tables(0).DefaultView         'LOOP THRU EACH ROW
                fundBudgetRowIndex = CInt(tempDataRowView.Item("STMTROWID"))
                ' ACCTGPERIOD is read under a different letter case. DataRowView column lookup
                ' ignores case when no column matches exactly. Because the range is at most one
                ' fiscal year, each period appears once per row.
                acctgPeriodIndex = CInt(tempDataRowView.Item("AcctgPeriod"))
                mJournalAmt(fundBudgetRowIndex, acctgPeriodIndex) = tempDataRowView.Item("JournalAmt")
            Next tempDataRowView
            dataset = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetPostPeriodEntries()
        Dim fundBudgetRowIndex As Integer
        Dim sqlText As StringBuilder
        Dim dataset As DataSet
        Try
            sqlText = New StringBuilder
            dataset = New DataSet
            'Get Post Period Journal Entries for report  
            sqlText.Append("SELECT sla.STMTPAGENBR, sla.STMTROWID, sl.STMTROWDESC," & vbCrLf)
            sqlText.Append("       j.ACCTGYR, j.ACCTGPERIOD, SUM(je.TRANAMT) As JournalAmt" & vbCrLf)
            sqlText.Append("  FROM dbo.StatementLineAccount sla," & vbCrLf)
            sqlText.Append("       dbo.StatementLine sl," & vbCrLf)
            sqlText.Append("       dbo.Journal j," & vbCrLf)
            sqlText.Append("       dbo.JournalEntry je" & vbCrLf)
            sqlText.Append(" WHERE sla.STMTID = 33333" & vbCrLf)                                        ' STMTID FOR AGENCY BUDGET - FUND DETAIL 
            sqlText.Append("   AND je.FUNDID = " & SqlNumber(FundID) & vbCrLf)
            ' Post-period entries are matched only on the final period, FedEndDateCYM, and not on
            ' AccountingPeriod.
            sqlText.Append("   AND (STR(j.ACCTGYR, 4) + dbo.lpad(j.ACCTGPERIOD , 2, '0')) = ")
            sqlText.Append(SqlNumber(FedEndDateCYM) & vbCrLf)                                                       ' ONLY GET JOURNAL ENTRIES IN ACCOUNTING PERIOD
            sqlText.Append("   AND j.VALUETYPECD = 'A'" & vbCrLf)                                                             ' GET ONLY ACTUAL ENTRIES
            sqlText.Append("   AND je.POSTPERIODIND = 'Y'" & vbCrLf)                                 ' GET ONLY POST PERIOD ENTRIES FOR THIS AGENCY
            sqlText.Append("   AND j.JRNLID = je.JRNLID" & vbCrLf)
            sqlText.Append("   AND je.FINACCTCD = sla.FINACCTCD" & vbCrLf)
            sqlText.Append("   AND je.NATURALACCTCD = sla.NATURALACCTCD" & vbCrLf)
            sqlText.Append("   AND sla.STMTID = sl.STMTID" & vbCrLf)
            sqlText.Append("   AND sla.STMTPAGENBR = sl.STMTPAGENBR" & vbCrLf)
            sqlText.Append("   AND sla.STMTROWID = sl.STMTROWID" & vbCrLf)
            sqlText.Append("GROUP BY sla.STMTPAGENBR, sla.STMTROWID, sl.STMTROWDESC, j.ACCTGYR, j.ACCTGPERIOD")

            dataset = GetReportDataSet(sqlText.ToString)

            For Each tempDataRowView As DataRowView In dataset.Tables(0).DefaultView        ' LOOP THRU EACH ROW
                fundBudgetRowIndex = CInt(tempDataRowView.Item("STMTROWID"))
                mPostPeriodAmt(fundBudgetRowIndex) = tempDataRowView.Item("JournalAmt")
            Next tempDataRowView
            dataset = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ' Only whole numbers may be placed into the report criteria
    Private Function SqlNumber(ByVal value As String) As String
        Dim parsedValue As Long
        If Not Long.TryParse(value, NumberStyles.Integer, CultureInfo.InvariantCulture, parsedValue) Then
            Throw New ApplicationException("Invalid numeric value in report criteria.")
        End If
        Return value
    End Function

    ''' <summary>
    ''' Sends the SQL text to the financial service and loads the returned XML into ReportData.
    ''' Callers read only Tables(0).
    ''' </summary>
    Private Function GetReportDataSet(ByVal sqlText As String) As Data.DataSet
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim tempDataSet As String
        Dim reportData As New WIC.Reporting.ReportData
        Try
            Try
                tempDataSet = ServiceInstance.FinancialServices.GetDataset(sqlText)
                translator.fromXML(tempDataSet, reportData)
                Return reportData.GetReportData
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            translator = Nothing
        End Try
    End Function

    Private Function CopySpreadSheet() As Boolean
        Dim seperatorPosition As Integer           ' Set indicator position to specify a seperator value to find
        Dim shortFilename As String                 ' Substring to hold everything before the seperator
        Dim sourceFilename As String
        Try
            sourceFilename = XLSPath & System.IO.Path.DirectorySeparatorChar & XLSName
            ' InStr finds the first ".", so "a.b.xlsx" gives the base "a" and the extension
            ' "b.xlsx". A name with no "." makes Mid receive a length of -1, which throws.
            seperatorPosition = InStr(1, XLSName, ".")              ' Find out where the extension starts

            shortFilename = Mid(XLSName, 1, seperatorPosition - 1)      ' Everything before the "."
            ' The name becomes base_yyyyMMdd_HHmmss.ext, for example
            ' FundBudget_20xx0101_140509.xlsx. Two builds in the same second produce the same
            ' name, and File.Copy, which does not overwrite, then throws IOException.
            mExcelFilename = XLSDest & "\" & shortFilename & "_" & Today.ToString("yyyyMMdd") & "_" & Now.ToString("HHmmss") & "." & _
                                    Right(XLSName, Len(XLSName) - seperatorPosition)
            If Not System.IO.Directory.Exists(XLSDest) Then
                System.IO.Directory.CreateDirectory(XLSDest)
            End If
            ' Now a file is created, copy the template in
            System.IO.File.Copy(sourceFilename, mExcelFilename)
            ' File.Copy carries over the template's attributes. Resetting them to Normal clears
            ' any read-only flag so the later Save can write the file.
            FileSystem.SetAttr(mExcelFilename, FileAttribute.Normal)

            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' **********************************************************************************
    ' * PAGE 1 - COVER SHEET, SUMMARY, AND OBLIGATION DETAIL
    ' **********************************************************************************

    Private Sub Build_FundBudget_Page1()
        Dim strKeyValue As String
        Dim objRowCounter As Integer
        Dim objColCounter As Integer
        Try
            strKeyValue = String.Empty
            With mExcelApplication
                ' Each cell below is selected before its value is set because the shading is
                ' applied through .Selection. Writing the value without the Select would shade the
                ' wrong cell.
                .Sheets(FundP1).Select()
                '  Tell Excel to select the Sheet Name
                .Range(FundP1CellSheetName).Select()
                ' The fiscal year is named after the year of FedEndDateCYM. For example, 201410 to
                ' 201509 gives "FY2015".
                .Range(FundP1CellSheetName).Value = "WIC BUDGET WORKSHEET - FY" & Left(FedEndDateCYM, 4)
                With .Selection.Interior
                    .ColorIndex = 36                    'Shading color
                    .Pattern = Excel.XlPattern.xlPatternSolid
                End With
                .Range(FundP1CellFundName).Select()
                .Range(FundP1CellFundName).Value = FundName
                With .Selection.Interior
                    .ColorIndex = 36                    'Shading color
                    .Pattern = Excel.XlPattern.xlPatternSolid
                End With
                '  Write the month headings - start with the first month value against column D
                For objColCounter = 1 To 12                             'cycle through 12 months or columns
                    strKeyValue = FundP1CellMthHeading & objColCounter
                    .Range(strKeyValue).Select()                        'tell Excel what cell to put the value
                    ' October to December belong to the start year and January to September to the
                    ' end year. For example, with 201410 to 201509 the headings are 10/01/2014 and
                    ' 1/01/2015.
                    If objColCounter = 10 Or objColCounter = 11 Or objColCounter = 12 Then
                        .Range(strKeyValue).Value = objColCounter & "/01/" & Left(FedStartDateCYM, 4)
                    Else
                        .Range(strKeyValue).Value = objColCounter & "/01/" & Left(FedEndDateCYM, 4)
                    End If
                    With .Selection.Interior
                        .ColorIndex = 36                    'Shading color
                        .Pattern = Excel.XlPattern.xlPatternSolid
                    End With
                Next objColCounter

                '  Write the data into cells
                '  Write the Budgeted Amounts
                For objRowCounter = 1 To 100
                    ' An unset array element is Nothing, which VB treats as equal to "", so rows
                    ' with no data are skipped. A zero total is "0" and is still written.
                    If mBudgetAmt(objRowCounter) <> "" Then                             'If there is something to print then go ahead and loop thru each row...
                        ' Sheet rows are STMTROWID plus 9, so IDs 1 to 100 fill rows 10 to 109.
                        strKeyValue = FundP1CellBudgetCol & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                        .Range(strKeyValue).Select()                                    'Tell Excel what cell to put the value in
                        .Range(strKeyValue).Value = mBudgetAmt(objRowCounter)           'Put the amt in the designated cell
                        With .Selection.Interior
                            .ColorIndex = 36                                            'Shading color
                            .Pattern = Excel.XlPattern.xlPatternSolid
                        End With
                    End If
                Next objRowCounter

                '  Write the Journal Amounts
                For objRowCounter = 1 To 100
                    For objColCounter = 1 To 12
                        If mJournalAmt(objRowCounter, objColCounter) <> "" Then         'If there is something to print then go ahead and loop thru each row...
                            ' Columns run October to September from D to O, while the period is a
                            ' calendar month. For example, period 10 goes to D and period 1 goes
                            ' to G.
                            Select Case objColCounter
                                Case 1
                                    strKeyValue = FundP1CellJanColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 2
                                    strKeyValue = FundP1CellFebColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 3
                                    strKeyValue = FundP1CellMarColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 4
                                    strKeyValue = FundP1CellAprColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 5
                                    strKeyValue = FundP1CellMayColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 6
                                    strKeyValue = FundP1CellJunColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 7
                                    strKeyValue = FundP1CellJulColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 8
                                    strKeyValue = FundP1CellAugColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 9
                                    strKeyValue = FundP1CellSepColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 10
                                    strKeyValue = FundP1CellOctColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 11
                                    strKeyValue = FundP1CellNovColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                                Case 12
                                    strKeyValue = FundP1CellDecColumn & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                            End Select
                            .Range(strKeyValue).Select()                                        'Tell Excel what cell to put the value in
                            .Range(strKeyValue).Value = mJournalAmt(objRowCounter, objColCounter)          'Put the amt in the designated cell
                            With .Selection.Interior
                                .ColorIndex = 36                                                'Shading color
                                .Pattern = Excel.XlPattern.xlPatternSolid
                            End With
                        End If
                    Next objColCounter
                Next objRowCounter

                '  Write the Post Period Amounts
                For objRowCounter = 1 To 100
                    If mPostPeriodAmt(objRowCounter) <> "" Then                             'If there is something to print then go ahead and loop thru each row...
                        strKeyValue = FundP1CellPostPeriodCol & (objRowCounter + 9)         'Add 9 to capture correct row in spreadsheet
                        .Range(strKeyValue).Select()                                        'Tell Excel what cell to put the value in
                        .Range(strKeyValue).Value = mPostPeriodAmt(objRowCounter)           'Put the amt in the designated cell
                        With .Selection.Interior
                            .ColorIndex = 36                                                'Shading color
                            .Pattern = Excel.XlPattern.xlPatternSolid
                        End With
                    End If
                Next objRowCounter
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
