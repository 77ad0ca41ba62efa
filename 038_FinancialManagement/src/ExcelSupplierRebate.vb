' Builds a supplier rebate Excel workbook for one redemption month. CreateSpreadSheet parses a
' yyyyMM month and gets a template file name from the financial service, then calls BuildXLS.
' BuildXLS copies the template to a timestamped file in an output folder, opens it in the Excel
' instance this object holds, and fills it. Rows come from the dataset in the ReportData property,
' so it must already hold the report's data and parameters. Rows are sorted and written in groups,
' each with a SUM subtotal row, and subtotal values are collected in Totals objects for product
' and grand totals.
Imports Microsoft.Office.Interop
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FinancialManagement
Imports WIC.Reporting
Imports WIC.ServiceAgents

Public Class ExcelSupplierRebate

    Private Const DBQualifier As String = "dbo."

    Private mReportDate As String
    ''' <summary>
    ''' Excel is started when the object is constructed, not when a sheet is built. BuildXLS either
    ''' leaves it open and visible or quits it, and then drops this reference.
    ''' </summary>
    Private mExcelApplication As Excel.Application = New Excel.ApplicationClass()

    Private mExcelFilename As String
    Private mXLSName As String
    Private mXLSPath As String
    Private mXLSDest As String

    Private mBaseFoodCategoryId As String

    Private mSupplierId As Integer
    Private mBaseFoodCategoryDesc As String
    Private mSelectedMonth As String
    Private mSelectedYear As String
    Private mSelectedYearMonth As String
    Private mSystemMonth As String = Today.Month.ToString.PadLeft(2, "0"c)
    Private mSystemYear As String = Today.Year.ToString
    ''' <summary>
    ''' Field initializers run in declaration order, so the two fields above are already set here;
    ''' for example, month 3 is padded to "03" and appended to the four-digit year.
    ''' </summary>
    Private mSystemYearMonth As String = mSystemYear & mSystemMonth
    Private mStartDate As String
    Private mEndDate As String
    Private mChangeDtTime As String
    Private mTempFoodDistTable As String
    Private mTempRebateTable As String


    Private mReportData As New ReportData

    Public Property ReportData() As ReportData
        Get
            Return mReportData
        End Get
        Set(ByVal Value As ReportData)
            mReportData = Value
        End Set
    End Property

    ''' <summary>
    ''' RedemptionMonth must be at least six characters in yyyyMM form: the year comes from
    ''' characters 0-3 and the month from 4-5. Shorter input makes Substring throw, and non-numeric
    ''' parts make CInt throw.
    ''' </summary>
    Public Sub CreateSpreadSheet(ByVal RedemptionMonth As String, ByVal SupplierId As Integer)

        Dim x As New Translator()
        Dim y As New Statement
        mSupplierId = SupplierId
        mSelectedMonth = RedemptionMonth.Substring(4, 2)

        mSelectedYear = RedemptionMonth.Substring(0, 4)

        mSelectedYearMonth = RedemptionMonth

        ' The start date is built as text in MM/01/yyyy form, so a month of "07" gives "07/01/"
        ' followed by the year.
        mStartDate = mSelectedMonth & "/01/" & mSelectedYear

        Dim iMonth As Integer = CInt(mSelectedMonth)
        Dim iYear As Integer = CInt(mSelectedYear)
        ' Day 0 of the following month is the last day of the selected month. Month 12 gives
        ' DateSerial(year, 13, 0), which rolls over to December 31, and February picks up 28 or 29
        ' days on its own. Assigning the Date to a String uses the current culture, so the next
        ' line parses it back and fixes the format to MM/dd/yyyy.
        mEndDate = DateSerial(iYear, iMonth + 1, 0)
        mEndDate = Format(CDate(mEndDate), "MM/dd/yyyy")

        ' The month's last day in yyyyMMdd form gets the literal text " 99:99:99" appended; the
        ' result stays a string and is never parsed as a Date.
        mChangeDtTime = Format(CDate(mEndDate), "yyyyMMdd")
        mChangeDtTime = mChangeDtTime & " 99:99:99"
        mReportDate = Today.ToString("MM/dd/yyyy")
        Try
            ' The statement fetched here is used only for its template file name; fromXML fills y
            ' from the XML the service returns.
            x.fromXML(ServiceInstance.FinancialServices().GetStatement(44444), y)

            mXLSName = y.StatementTemplateName
            ' Both folders are resolved relative to the application base directory via "..", so
            ' the templates and the output sit beside that directory rather than inside it.
            mXLSPath = AppDomain.CurrentDomain.BaseDirectory() & ".." & "\Reports"
            mXLSDest = AppDomain.CurrentDomain.BaseDirectory() & ".." & "\Output\FinancialStatements"
            BuildXLS()

        Catch ex As Exception
            Throw ex
        Finally
            x = Nothing
            y = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: the template copy must exist before it is opened, and its window must be
    ''' active before any filling. Every later Range and Sheets call on the application targets the
    ''' active workbook and sheet.
    ''' </summary>
    Private Sub BuildXLS()
        Try
            If CopySpreadSheet() Then
                mExcelApplication.Workbooks.Open(mExcelFilename)
                mExcelApplication.Windows(1).Activate()
                Try
                    BuildRebateProjectionPage1()
                    ' After filling, the Supplier Rebate sheet and cell A1 are selected so the
                    ' saved workbook opens at the top. Calculate runs before Save so the SUM
                    ' formulas are evaluated in the saved file.
                    mExcelApplication.Sheets("Supplier Rebate").Select()
                    mExcelApplication.Range("A1").Select()
                    mExcelApplication.Calculate()

                    mExcelApplication.ActiveWorkbook.Save()
                    mExcelApplication.Application.WindowState = Excel.XlWindowState.xlMaximized
                    mExcelApplication.Visible = True

                Catch ex As Exception
                    Throw New System.ApplicationException("Financial report error building Supplier Rebate spreadsheet.", ex)
                End Try
            Else
                Throw New System.ApplicationException("Error encountered creating spreadsheet. Destination path not found.")
            End If

        Catch ex As Exception
            ' Clean up anything
            Try
                ' On any failure, alerts are turned off so closing the unsaved workbooks raises no
                ' prompt, and Excel is quit. Errors raised during this cleanup are swallowed so
                ' that the original exception is the one rethrown.
                mExcelApplication.DisplayAlerts = False
                mExcelApplication.Workbooks.Close()
                mExcelApplication.Quit()
            Catch
            End Try
            Throw ex
        Finally
            ' The reference is cleared on both paths; on success Excel keeps running and stays
            ' visible for the user.
            mExcelApplication = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The SQL text is sent to the financial service, which returns XML; that XML is deserialized
    ''' into a ReportData whose dataset is returned.
    ''' </summary>
    Private Function GetReportDataSet(ByVal sqlText As String) As DataSet

        Dim dataXml As String
        Dim x As New Translator()
        Dim y As New WIC.Reporting.ReportData

        Try
            dataXml = ServiceInstance.FinancialServices().GetDataset(sqlText)
            x.fromXML(dataXml, y)
            Return y.GetReportData
        Catch ex As Exception
            Throw ex
        Finally
            x = Nothing
        End Try

    End Function
    ''' <summary>
    ''' The template name is split at its first dot, so "Rebate.xls" becomes the destination folder
    ''' plus "Rebate_" + yyyyMMdd + "_" + HHmmss + ".xls". With "a.b.xls" the extension becomes
    ''' "b.xls". A name with no dot makes InStr return 0, and Mid then throws on a length of -1.
    ''' </summary>
    Private Function CopySpreadSheet() As Boolean
        Dim inPos As Integer
        Dim xlsSource As String
        Dim xlsName As String
        Dim xlsExt As String
        Dim xlsNewName As String
        Try
            xlsSource = mXLSPath & System.IO.Path.DirectorySeparatorChar & mXLSName
            inPos = InStr(1, mXLSName, ".")
            xlsName = Mid(mXLSName, 1, inPos - 1)
            xlsExt = Right(mXLSName, Len(mXLSName) - inPos)
            mExcelFilename = mXLSDest & "\" & xlsName & "_" & Today.ToString("yyyyMMdd") & "_" & Now.ToString("HHmmss") & "." & xlsExt

            If System.IO.Directory.Exists(mXLSDest) = False Then
                System.IO.Directory.CreateDirectory(mXLSDest)
            End If
            ' File.Copy does not overwrite, so a second run that produces the same file name
            ' within the same second throws here.
            System.IO.File.Copy(xlsSource, mExcelFilename)

            ' Resetting the attributes to normal clears any read-only flag copied from the
            ' template, so Excel can later save the copy.
            SetAttr(mExcelFilename, vbNormal)

            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Data rows start at row 6. A subtotal row is written whenever the participation date or the
    ''' product changes, and a product total block is written whenever the product changes. For
    ''' example, with product A dated d1 on rows 6-7 and d2 on row 8: the change at row 8 writes
    ''' SUM(H6:H7) on row 8, and the d2 row moves to row 10.
    ''' </summary>
    Private Sub BuildRebateProjectionPage1()
        Dim prevParticipationDate As String = String.Empty
        Dim prevProduct As String = String.Empty
        Dim MonthTotal As New Totals
        Dim GrandTotal As New Totals
        Dim ProductTotal As Totals
        ProductTotal = New Totals

        WriteHeader()

        Dim distTable As Dictionary(Of String, String) = GetDistItems()
        Dim data As DataSet = mReportData.GetReportData

        Dim row As Integer = 6
        Dim beginMonth As Integer = row
        Dim endMonth As Integer = 0

        Dim Sorted As DataView = New DataView(data.Tables(0))
        ' The sort keeps every product and date group contiguous. Without it, one group could be
        ' split into several subtotal blocks.
        Sorted.Sort = "ProductID,DistributionItemID,ParticipationDate,PeerGroupDescription,AgreementID"
        Dim participationDate As String
        Dim oDataRowView As DataRowView
        Dim p As String

        For Each oDataRowView In Sorted

            ' The product group key is the ID and description joined as text, so a change in
            ' either one counts as a new product.
            p = oDataRowView("PRODUCTID").ToString + " - " + oDataRowView("PRODUCTDESC")

            participationDate = CStr(oDataRowView("PARTICIPATIONDATE"))
            ' The first row has no previous group to close, so no totals are written before it.
            If prevParticipationDate <> "" Then
                If prevParticipationDate <> participationDate Or prevProduct <> p Then
                    ' The subtotal goes on the current row, which is the blank row after the
                    ' group's last data row. One empty row follows it before the next group
                    ' starts.
                    WriteMonthTotalsAndAddToTotals(row, beginMonth, endMonth, MonthTotal)
                    row = row + 2
                    beginMonth = row
                    endMonth = 0
                End If
                ' When the product changes, its totals go one row below the subtotal, and the next
                ' product starts three rows after that. MonthTotal holds the sum of this product's
                ' subtotals; it is added to GrandTotal before being cleared.
                If prevProduct <> p Then
                    row = row + 1
                    WriteProductTotals(row, MonthTotal)
                    GrandTotal.Add(MonthTotal)
                    MonthTotal.Clear()
                    row = row + 3
                    beginMonth = row
                End If
            End If
            WriteRow(row, oDataRowView, p, distTable)
            prevParticipationDate = participationDate
            prevProduct = p
            endMonth = row
            row = row + 1
        Next

        ' Row 6 means no data row was written, so an empty dataset leaves only the header filled.
        ' Otherwise the last group gets its subtotal, its product total three rows lower, and the
        ' grand total three rows below that.
        If row > 6 Then
            WriteMonthTotalsAndAddToTotals(row, beginMonth, endMonth, MonthTotal)
            row = row + 3
            WriteProductTotals(row, MonthTotal)
            GrandTotal.Add(MonthTotal)
            row = row + 3
            WriteGrandTotals(row, GrandTotal)
        End If

    End Sub

    ''' <summary>
    ''' Maps each distribution item ID to its description from FOODDISTRIBUTIONITEM. If an ID
    ''' appears more than once, the first description read is kept.
    ''' </summary>
    Private Function GetDistItems() As Dictionary(Of String, String)
        Dim sSQL As String
        Dim dtfDist As DataTable
        Dim ds As DataSet
        Dim dicdist As Dictionary(Of String, String)


        sSQL = " SELECT DISTRIBUTIONITEMID,DESCRIPTION from FOODDISTRIBUTIONITEM "

        ds = New DataSet
        Dim param As New Hashtable

        ds = GetReportDataSet(sSQL.ToString)
        dtfDist = ds.Tables(0)
        dicdist = New Dictionary(Of String, String)
        Dim s As String
        For Each dr As DataRowView In dtfDist.DefaultView
            s = dr("DISTRIBUTIONITEMID").ToString

            If Not dicdist.ContainsKey(s) Then
                dicdist.Add(s, dr("Description").ToString)
            End If

        Next
        Return dicdist
    End Function


    ''' <summary>
    ''' Writes into named ranges that must exist in the template.
    ''' </summary>
    Private Sub WriteHeader()

        mExcelApplication.Range("RebateP1_RunDate").Select()
        mExcelApplication.Range("RebateP1_RunDate").Value = mReportDate
        mExcelApplication.Range("Rebate_Runtime").Select()
        mExcelApplication.Range("Rebate_Runtime").Value = Now.ToString("T")
        mExcelApplication.Range("RebateP1_MonthOf").Select()

        With mExcelApplication.Range("RebateP1_MonthOf")
            ' The month name and year are appended to whatever text the template cell already
            ' holds. MonthName uses the current culture's month names.
            .Value += MonthName(CInt(mSelectedMonth)) & " " & mSelectedYear
        End With

        ' Only the first parameter named parReportHeading3 is used. If there is none, the Header3
        ' cell keeps its template value.
        For Each p As IReportParameter In ReportData.GetReportParameters
            If p.Name = "parReportHeading3" Then
                mExcelApplication.Range("RebateP1_Header3").Select()
                mExcelApplication.Range("RebateP1_Header3").Value = p.Value
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The grand totals are written as fixed numbers taken from the accumulated Totals, not as
    ''' formulas, and each gets a double bottom border.
    ''' </summary>
    Private Sub WriteGrandTotals(ByRef iRow As Integer, ByRef GrandTotal As Totals)
        mExcelApplication.Range("B" & iRow).Select()
        mExcelApplication.Range("B" & iRow).Value = "Total Supplier Rebate"
        mExcelApplication.Range("H" & iRow).Value = GrandTotal.DollarsRedeemed
        mExcelApplication.Range("H" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
        mExcelApplication.Range("I" & iRow).Value = GrandTotal.UnitsFI
        mExcelApplication.Range("I" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
        mExcelApplication.Range("J" & iRow).Value = GrandTotal.UnitsPurchased
        mExcelApplication.Range("J" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
        mExcelApplication.Range("L" & iRow).Value = GrandTotal.RebateDollars
        mExcelApplication.Range("L" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
    End Sub

    ''' <summary>
    ''' Each data row fills columns A through L; columns H, I, J and L are the ones later summed,
    ''' and column K is not totalled.
    ''' </summary>
    Private Sub WriteRow(ByRef iRow As Integer, ByRef oDataRowView As DataRowView, ByRef product As String, ByRef Tablet As Dictionary(Of String, String))
        mExcelApplication.Range("A" & iRow).Select()

        mExcelApplication.Range("A" & iRow).Value = CStr(oDataRowView("SUPPLIERID")) + " - " + oDataRowView("SUPPLIERNAME")
        mExcelApplication.Range("B" & iRow).Select()
        mExcelApplication.Range("B" & iRow).Value = product

        mExcelApplication.Range("C" & iRow).Select()
        mExcelApplication.Range("C" & iRow).Value = oDataRowView("PARTICIPATIONDATE")

        mExcelApplication.Range("D" & iRow).Select()
        mExcelApplication.Range("D" & iRow).Value = CStr(oDataRowView("PEERGROUPDESCRIPTION"))

        mExcelApplication.Range("E" & iRow).Select()
        mExcelApplication.Range("E" & iRow).Value = oDataRowView("DISTRIBUTIONITEMID")

        mExcelApplication.Range("F" & iRow).Select()
        ' The description lookup throws KeyNotFoundException if the row's distribution item ID is
        ' missing from the dictionary built by GetDistItems.
        mExcelApplication.Range("F" & iRow).Value = Tablet(oDataRowView("DISTRIBUTIONITEMID").ToString)

        mExcelApplication.Range("G" & iRow).Select()
        mExcelApplication.Range("G" & iRow).Value = oDataRowView("PRODUCTAVGPRICE")

        mExcelApplication.Range("H" & iRow).Select()
        mExcelApplication.Range("H" & iRow).Value = oDataRowView("DOLLARSREDEEMED")

        mExcelApplication.Range("I" & iRow).Select()
        mExcelApplication.Range("I" & iRow).Value = oDataRowView("POSSIBLEUNITSONFI")

        mExcelApplication.Range("J" & iRow).Select()
        mExcelApplication.Range("J" & iRow).Value = oDataRowView("CALCULATEDUNITSPURCHASED")

        mExcelApplication.Range("K" & iRow).Select()
        mExcelApplication.Range("K" & iRow).Value = oDataRowView("REBATEPERUNITAMOUNT")

        mExcelApplication.Range("L" & iRow).Select()
        mExcelApplication.Range("L" & iRow).Value = oDataRowView("REBATEDOLLARS")

    End Sub

    Private Sub WriteProductTotals(ByRef iRow As Integer, ByRef Total As Totals)
        mExcelApplication.Range("D" & iRow).Select()
        mExcelApplication.Range("D" & iRow).Value = "Total"
        mExcelApplication.Range("H" & iRow).Value = Total.DollarsRedeemed
        mExcelApplication.Range("H" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
        mExcelApplication.Range("I" & iRow).Value = Total.UnitsFI
        mExcelApplication.Range("I" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
        mExcelApplication.Range("J" & iRow).Value = Total.UnitsPurchased
        mExcelApplication.Range("J" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
        mExcelApplication.Range("L" & iRow).Value = Total.RebateDollars
        mExcelApplication.Range("L" & iRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble
    End Sub

    ''' <summary>
    ''' Writes SUM formulas over the group's rows, so the rows 10 to 12 become "=SUM(H10:H12)" in
    ''' column H. It then reads each cell's value back and adds it to Total, so the product and
    ''' grand totals are built from the subtotal results rather than from the data rows.
    ''' </summary>
    Private Sub WriteMonthTotalsAndAddToTotals(ByRef iRow As Integer, ByRef iBeginPeerGroup As Integer, ByRef iEndPeerGroup As Integer, ByRef Total As Totals)

        mExcelApplication.Range("H" & iRow).Value = "=SUM(H" & iBeginPeerGroup & ":H" & iEndPeerGroup & ")"
        mExcelApplication.Range("H" & iRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
        mExcelApplication.Range("I" & iRow).Value = "=SUM(I" & iBeginPeerGroup & ":I" & iEndPeerGroup & ")"
        mExcelApplication.Range("I" & iRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
        mExcelApplication.Range("J" & iRow).Value = "=SUM(J" & iBeginPeerGroup & ":J" & iEndPeerGroup & ")"
        mExcelApplication.Range("J" & iRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
        mExcelApplication.Range("L" & iRow).Value = "=SUM(L" & iBeginPeerGroup & ":L" & iEndPeerGroup & ")"
        mExcelApplication.Range("L" & iRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
        ' The cell Value comes back as Object and is converted by late binding to Decimal for
        ' dollars and Long for units.
        Total.DollarsRedeemed += mExcelApplication.Range("H" & iRow).Value
        Total.UnitsFI += mExcelApplication.Range("I" & iRow).Value
        Total.UnitsPurchased += mExcelApplication.Range("J" & iRow).Value
        Total.RebateDollars += mExcelApplication.Range("L" & iRow).Value
    End Sub

    ''' <summary>
    ''' For each non-empty table name, builds a SQL Server statement that checks dbo.sysobjects for
    ''' a user table of that name and drops it only if it exists, so a table that is already gone
    ''' causes no error.
    ''' </summary>
    Private Sub DropTempTables()
        Try
            Dim sqlText As String

            If mTempFoodDistTable.Length > 0 Then
                sqlText = "if exists (select * from dbo.sysobjects "
                sqlText = sqlText + "where id = object_id(N'[dbo].[" & mTempFoodDistTable & "]') "
                sqlText = sqlText + "and OBJECTPROPERTY(id, N'IsUserTable') = 1) "
                sqlText = sqlText + "drop table [dbo].[" & mTempFoodDistTable & "]"
                ServiceInstance.FinancialServices().DropTable(sqlText)
            End If

            If mTempRebateTable.Length > 0 Then
                sqlText = "if exists (select * from dbo.sysobjects "
                sqlText = sqlText + "where id = object_id(N'[dbo].[" & mTempRebateTable & "]') "
                sqlText = sqlText + "and OBJECTPROPERTY(id, N'IsUserTable') = 1) "
                sqlText = sqlText + "drop table [dbo].[" & mTempRebateTable & "]"
                ServiceInstance.FinancialServices().DropTable(sqlText)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' A mutable accumulator for the four summed columns. Add sums another instance field by field,
    ''' copying the values, so the source can be cleared afterwards without changing the target.
    ''' Clear sets all four fields back to zero.
    ''' </summary>
    Public Class Totals
        Public DollarsRedeemed As Decimal
        Public UnitsFI As Long
        Public UnitsPurchased As Long
        Public RebateDollars As Decimal

        Public Sub Clear()
            DollarsRedeemed = 0
            UnitsFI = 0
            UnitsPurchased = 0
            RebateDollars = 0
        End Sub

        Public Sub Add(ByVal T As Totals)
            DollarsRedeemed += T.DollarsRedeemed
            UnitsFI += T.UnitsFI
            UnitsPurchased += T.UnitsPurchased
            RebateDollars += T.RebateDollars
        End Sub
    End Class

End Class
