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

End Class
