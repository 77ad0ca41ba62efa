Imports System.IO
Imports WIC.Reporting
Imports WIC.Windows.Reporting

Public Class ReportEngineTests

    <Fact>
    Public Sub AReportDefinitionRunsToAFileWithItsParametersAndRows()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wic-report-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim reportFile As String = Path.Combine(folder, "FoodList.rpt")
        File.WriteAllText(reportFile, "<Report Title=""Food list""><Table Name=""FoodList""/><Parameter Name=""reportHeading""/></Report>")
        Dim data As New DataSet()
        Dim table As DataTable = data.Tables.Add("FoodList")
        table.Columns.Add("Code")
        table.Columns.Add("Description")
        table.Rows.Add("M01", "Milk")
        table.Rows.Add("C02", "Cereal")
        Dim definition As New TTXReportDefinition("Food list", reportFile, New IReportParameter() {New ReportParameter("reportHeading", "State of Test")}, data)
        Dim output As String = Path.Combine(folder, "FoodList.pdf")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("reportHeading: State of Test", text)
        Assert.Contains("M01" & vbTab & "Milk", text)
        Assert.Contains("C02" & vbTab & "Cereal", text)
        Directory.Delete(folder, True)
    End Sub

End Class
