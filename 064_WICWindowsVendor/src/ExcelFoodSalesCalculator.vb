' Builds a food sales worksheet in Excel from the vendors that are currently enrolled.
' CreateSpreadSheet gets the template name from the vendor service, sets the source and
' destination folders relative to the application base directory, and then calls BuildXLS.
' BuildXLS depends on those fields, so it must run after them. CopySpreadSheet copies the template
' to a timestamped file and stores its path in mExcelFilename, which BuildXLS then opens and
' fills. Query results come from GetReportDataSet. Every exit from BuildXLS clears the Excel
' field, so one object supports one build.
Imports WIC.Vendor
Imports DRALENIA.BPDS.DataAccess
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Text
Imports WIC.Reporting
Imports WIC.ServiceAgents

Public Class ExcelFoodSalesCalculator

    Private Const DBQualifier As String = "dbo."

#Region " private members "
    Private mReportDate As DateTime
    ''' <summary>
    ''' The initializer starts an Excel instance as soon as this class is constructed, before any
    ''' method runs.
    ''' </summary>
    Private mExcelApplication As Excel.Application = New Excel.ApplicationClass
    Private mExcelFilename As String
    ''' <summary>
    ''' CreateSpreadSheet sets these three fields, and CopySpreadSheet reads them to build the
    ''' source and destination file paths.
    ''' </summary>
    Private XLSName, XLSPath, XLSDest As String

#End Region

    Public Sub CreateSpreadSheet()
        ' loads/creates the Excel sheet
        ' copies spreadsheet and loads statement templage info before calling BuildXLS
        Dim objStatement As New Statement
        Dim objTranslator As Translator = New Translator()
        Try
            mReportDate = Today

            ' load the Statement template info for use in creation of XLS template name
            objTranslator.fromXML(ServiceInstance.VendorServices.GetStatement(VendorReportType.FoodSalesAudit), objStatement)

            ' assign the paths to the local vars for use by the XLS building logic
            XLSPath = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports")
            ' CopySpreadSheet splits this name at its first dot, so the template name needs an
            ' extension.
            XLSName = objStatement.StatementTemplateName
            ' CopySpreadSheet creates this folder if it does not exist yet.
            XLSDest = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Output\Vendor\CostContainment")

            BuildXLS()

        Catch ex As Exception
            Throw ex
        Finally
            objTranslator = Nothing
            objStatement = Nothing
        End Try
    End Sub

    Public Sub BuildXLS()
        Dim intRow As Integer
        Dim LoopRow As String
        Try
            ' copy the spreadsheet template and reassign XLSName to the full filename of that template
            If CopySpreadSheet() Then
                ' Opens the copy rather than the template, so the template file itself is never
                ' changed.
                Me.mExcelApplication.Workbooks.Open(Me.mExcelFilename)

                ' set focus to the first window of the workbook
                Me.mExcelApplication.Windows.Item(1).Activate()

                Try

                    ' select the style sheet
                    Me.mExcelApplication.Sheets("Food Sales Worksheet").Select()

                    ' populate the current date in the header
                    Me.mExcelApplication.Range("FoodSalesP1_RunDate").Select()
                    ' Writes the date as formatted text into the named range of the header.
                    Me.mExcelApplication.Range("FoodSalesP1_RunDate").Value = Today.ToString("MM/dd/yyyy")

                    'Start on 4th row of the spreadsheet
                    LoopRow = "4"
                    ' LoopRow stays at "4" while intRow moves down, so every data row is pasted
                    ' from row 4 of the sheet.
                    intRow = 4

                    Dim sbQuery As New System.Text.StringBuilder
                    Dim dsInfoNeed As New System.Data.DataSet

                    ' The CASE expressions turn null sales amounts into zero, so the cells receive
                    ' numbers instead of DBNull; only vendors flagged 'Y' as enrolled are
                    ' returned.
                    sbQuery.Append("SELECT V.TRADENAME,").Append(vbNewLine)
                    sbQuery.Append("       V.VENDORID,").Append(vbNewLine)
                    sbQuery.Append("       V.STORETYPEID,").Append(vbNewLine)
                    sbQuery.Append("    CASE WHEN V.ANNUALGROSSSALES IS NULL").Append(vbNewLine)
                    sbQuery.Append("        THEN .00").Append(vbNewLine)
                    sbQuery.Append("        ELSE v.ANNUALGROSSSALES END AS ANNUALGROSSSALES,").Append(vbNewLine)
                    sbQuery.Append("    CASE WHEN V.ANNUALWICFOODSALES IS NULL").Append(vbNewLine)
                    sbQuery.Append("        THEN .00 ").Append(vbNewLine)
                    sbQuery.Append("        ELSE v.ANNUALWICFOODSALES END AS ANNUALWICFOODSALES,").Append(vbNewLine)
                    sbQuery.Append("    CASE WHEN V.ANNUALFOODSALES IS NULL").Append(vbNewLine)
                    sbQuery.Append("        THEN .00").Append(vbNewLine)
                    sbQuery.Append("        ELSE v.ANNUALFOODSALES END AS ANNUALFOODSALES").Append(vbNewLine)
                    sbQuery.Append(" FROM dbo.VENDOR V").Append(vbNewLine)
                    sbQuery.Append(" WHERE V.CURRENTLYENROLLED = 'Y'").Append(vbNewLine)

                    dsInfoNeed = GetReportDataSet(sbQuery.ToString)

                    For Each InfoNeed As System.Data.DataRowView In dsInfoNeed.Tables(0).DefaultView

                        ' Row 4 is copied onto the current row before the values are written. The
                        ' first vendor pastes row 4 onto itself. Each later row gets row 4's
                        ' contents, and then columns A, B, C, D, H and J are overwritten, while
                        ' the other columns keep what row 4 holds.
                        Me.mExcelApplication.Rows(LoopRow).Select()
                        Me.mExcelApplication.Rows(LoopRow).Copy()
                        Me.mExcelApplication.Rows(CStr(intRow)).Select()
                        Me.mExcelApplication.ActiveSheet.Paste()
                        Me.mExcelApplication.Range("A" & intRow).Select()
                        Me.mExcelApplication.Range("A" & intRow).Value = InfoNeed("TRADENAME")

                        Me.mExcelApplication.Range("B" & intRow).Select()
                        Me.mExcelApplication.Range("B" & intRow).Value = InfoNeed("VENDORID")

                        Me.mExcelApplication.Range("C" & intRow).Select()
                        Me.mExcelApplication.Range("C" & intRow).Value = InfoNeed("STORETYPEID")

                        Me.mExcelApplication.Range("D" & intRow).Select()
                        Me.mExcelApplication.Range("D" & intRow).Value = InfoNeed("ANNUALGROSSSALES")

                        Me.mExcelApplication.Range("H" & intRow).Select()
                        Me.mExcelApplication.Range("H" & intRow).Value = InfoNeed("ANNUALWICFOODSALES")

                        Me.mExcelApplication.Range("J" & intRow).Select()
                        Me.mExcelApplication.Range("J" & intRow).Value = InfoNeed("ANNUALFOODSALES")

                        ' With three vendors, rows 4, 5 and 6 are filled and intRow ends at 7.
                        intRow = intRow + 1
                    Next

                    dsInfoNeed = Nothing

                    ' The extra increment leaves one blank row between the vendor list and the
                    ' store type legend.
                    intRow = intRow + 1
                    Me.mExcelApplication.Range("A" & intRow).Select()
                    Me.mExcelApplication.Range("A" & intRow).Value = "Store Type Codes:"
                    ' The bold setting applies to the active cell, which is why the A cell is
                    ' selected just before it.
                    Me.mExcelApplication.ActiveCell.Characters.Font.Bold = True

                    intRow = intRow + 1
                    Dim sbStoreTypes As New System.Text.StringBuilder
                    Dim dsStoreTypes As New System.Data.DataSet
                    sbStoreTypes.Append("select storetypeid, description, vendortype").Append(vbNewLine)
                    sbStoreTypes.Append("  from storetype").Append(vbNewLine)
                    sbStoreTypes.Append("  order by storetypeid").Append(vbNewLine)

                    dsStoreTypes = GetReportDataSet(sbStoreTypes.ToString)

                    ' Writes one legend line per store type in storetypeid order, such as "id =
                    ' description"; vendortype is queried but not written.
                    For Each infoStore As System.Data.DataRowView In dsStoreTypes.Tables(0).DefaultView
                        Me.mExcelApplication.Range("A" & intRow).Select()
                        Me.mExcelApplication.Range("A" & intRow).Value = infoStore("STORETYPEID") & " = " & infoStore("DESCRIPTION")
                        intRow = intRow + 1
                    Next
                    dsStoreTypes = Nothing

                    ' A second blank row separates the legend from the footnotes.
                    intRow = intRow + 1
                    Me.mExcelApplication.Range("A" & intRow).Select()
                    Me.mExcelApplication.Range("A" & intRow).Value = "Footnotes:"
                    Me.mExcelApplication.ActiveCell.Characters.Font.Bold = True

                    intRow = intRow + 1
                    Me.mExcelApplication.Range("A" & intRow).Select()
                    Me.mExcelApplication.Range("A" & intRow).Value = "1. Source: Economic Census, Retail Trade, Industry Series, Product Lines by Kind of Business (U.S. Census Bureau)."

                    intRow = intRow + 1
                    Me.mExcelApplication.Range("A" & intRow).Select()
                    Me.mExcelApplication.Range("A" & intRow).Value = "2. Excludes meals, unpackaged snacks, and other foods generally served for immediate consumption.  Excludes alcoholic beverages."

                    ' Returning the selection to A1 before saving makes the saved workbook open at
                    ' its top-left cell.
                    Me.mExcelApplication.Range("A1").Select()
                    ' Recalculates the workbook after all values are written so that saved
                    ' formulas reflect the new data.
                    Me.mExcelApplication.Calculate()
                    CType(Me.mExcelApplication.ActiveWorkbook, Excel._Workbook).Save()
                    CType(mExcelApplication, Excel._Application).Application.WindowState = Excel.XlWindowState.xlMaximized
                    ' On success, Excel is left open and visible for the user instead of being
                    ' quit.
                    CType(mExcelApplication, Excel._Application).Visible = True

                Catch ex As Exception
                    ' Wraps any error from filling the sheet so the caller sees a report-specific
                    ' message with the original error as the inner exception.
                    Throw New System.ApplicationException("Vendor report error building Food Sales Calculator spreadsheet.", ex)
                End Try
            Else
                Throw New System.ApplicationException("Error encountered creating spreadsheet. Destination path not found.")
            End If

        Catch ex As Exception
            Try
                ' Turning off alerts stops Excel from showing a save prompt while it closes.
                ' Errors during cleanup are swallowed so the original exception is the one
                ' rethrown.
                Me.mExcelApplication.DisplayAlerts = False
                Me.mExcelApplication.Workbooks.Close()
                Me.mExcelApplication.Quit()
            Catch
            End Try
            Throw ex
        Finally
            ' Drops the reference on every exit, so a second BuildXLS call on the same object
            ' finds no Excel application.
            Me.mExcelApplication = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sends raw SQL text to the vendor service and turns the XML it returns into a DataSet through
    ''' ReportData.
    ''' </summary>
    Private Function GetReportDataSet(ByVal sqlText As String) As System.Data.DataSet
        Dim objReportData As ReportData
        Dim statementData As String
        Dim objTranslator As Translator = New Translator()

        objReportData = New ReportData()
        Try
            ' The service returns the result as an XML string, which the translator loads into
            ' objReportData.
            statementData = ServiceInstance.VendorServices.GetDataSet(sqlText)

            objTranslator.fromXML(statementData, objReportData)

            Return objReportData.GetReportData()
        Catch ex As Exception
            Throw ex
        Finally
            objTranslator = Nothing
        End Try
    End Function

    Private Function CopySpreadSheet() As Boolean
        ' copy the used spreadsheet template, renaming it to the actual statement name plus date-time
        ' built from the StatementName retrieved into XLSName
        Dim XLSNameOnly, XLSNameType, XLSToCopy As String
        Dim NameLen As Integer

        Try
            ' Full path/filename of spreadsheet to be copied
            XLSToCopy = String.Concat(XLSPath, Path.DirectorySeparatorChar, XLSName)

            ' Spreadsheet to be used
            NameLen = InStr(1, XLSName, ".", CompareMethod.Binary) ' selects the filename
            ' For a template named FoodSales.xls, InStr returns 10, so the name part is
            ' "FoodSales" and Right takes 13 - 10 = 3 characters, giving "xls". A name without a
            ' dot gives 0, and Mid then receives a length of -1 and throws.
            XLSNameOnly = Mid(XLSName, 1, NameLen - 1)
            XLSNameType = Right(XLSName, Len(XLSName) - NameLen) ' selects the file extension
            ' Produces a destination name of the form name_yyyyMMdd_HHmmss.ext, so each run within
            ' a different second gets its own file.
            Me.mExcelFilename = String.Concat(XLSDest, "\", XLSNameOnly, "_", Today.ToString("yyyyMMdd"), "_", Now.ToString("HHmmss"), ".", XLSNameType)

            ' verify the existence of the destination directory. ( These directories
            '   have been built manually but, as the App Server is subject to such changes.)
            If Not System.IO.Directory.Exists(XLSDest) Then
                ' Creates the destination folder, including any missing parent folders, before the
                ' copy.
                System.IO.Directory.CreateDirectory(XLSDest)
            End If

            'copy the spreadsheet
            File.Copy(XLSToCopy, mExcelFilename)
            ' File.Copy without overwrite throws if the target name already exists. Resetting the
            ' attributes to Normal clears flags such as read-only that the copy takes over from
            ' the template, so Excel can save the file later.
            SetAttr(mExcelFilename, FileAttribute.Normal)
            Return True

        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
