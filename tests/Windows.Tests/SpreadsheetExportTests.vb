''' <summary>
''' A report's raw data saved as a spreadsheet (063 ExportToExcel.SaveAsExcel, as P8's Benefit Pickup invoker calls it with
''' "Save Raw Data as Spreadsheet"), through the Excel stand-in and the ADO recordset stand-in.
''' </summary>
Public Class SpreadsheetExportTests

    <Fact>
    Public Sub AReportsRowsSavedAsASpreadsheetFollowTheirColumnCaptions()
        Dim data As New DataTable("BenefitPickup")
        data.Columns.Add("StateWicId", GetType(String)) : data.Columns.Add("LastUseDate", GetType(DateTime))
        data.Rows.Add("20000041", New DateTime(2026, 12, 20))
        data.Rows.Add("20000042", New DateTime(2026, 12, 21))
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "wic-pickup-" & Guid.NewGuid().ToString("N") & ".xlsx")

        WIC.Windows.Reporting.ExportToExcel.SaveAsExcel(data, "R1", "clinic1", "State", "Benefit Pickup", "", "", Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, file)

        Dim text As String = IO.File.ReadAllText(file)
        IO.File.Delete(file)
        Dim caption As Integer = text.IndexOf(">StateWicId<")
        Assert.True(caption > 0 AndAlso text.IndexOf(">20000041<") > caption AndAlso text.IndexOf(">20000042<") > text.IndexOf(">20000041<"), text)
    End Sub

    ''' <summary>An inventory audit sheet (064 frmInvAud_Entry's Import from Excel, 061 DatasetExcelConversion) is read
    ''' whole when a row's first cell holds zero.</summary>
    <Fact>
    Public Sub ASheetReadBackKeepsTheRowsAfterAZeroInTheFirstColumn()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "wic-audit-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim excel As New Microsoft.Office.Interop.Excel.ApplicationClass()
        Dim book As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Add()
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = CType(book.Sheets(1), Microsoft.Office.Interop.Excel.Worksheet)
        Dim cells(,) As Object = {{"UPC", "Shelf"}, {111, 4}, {0, 2}, {333, 5}}
        For r As Integer = 0 To 3
            For c As Integer = 0 To 1
                sheet.Cells(r + 1, c + 1).Value = cells(r, c)
            Next
        Next
        book.SaveAs(file)
        excel.Quit()

        Dim ds As DataSet = New WIC.Windows.Common.DatasetExcelConversion().ConvertFileToDataSet(file)
        IO.File.Delete(file)

        Assert.Equal({"111", "0", "333"}, ds.Tables(0).Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("UPC"))))
    End Sub

End Class
