' One test fills a DataSet by hand, renders it through the FormulaSupplementOfBFI report
' definition to a PDF file with ReportEngine, and looks for the row's values in the file's text.
' The table name FormulaSupplementOfBFI_TTX matches the table the report reads. The parameters
' supply the report's heading fields.
Imports System.IO
Imports WIC.Reporting
Imports WIC.Windows.Reporting

''' <summary>
''' P8 Formula Supplementation of Breastfed Infants: the rows CaseLoadManager.GetFormulaSupplementOfBFI returns
''' (its table FormulaSupplementOfBFI_TTX) are in the report its definition (062 FormulaSupplementOfBFIReportDefinition) gives.
''' </summary>
Public Class FormulaSupplementationReportTests

    <Fact>
    Public Sub FormulaSupplementationShowsTheAgenciesCounts()
        Dim data As New DataSet()
        Dim table As DataTable = data.Tables.Add("FormulaSupplementOfBFI_TTX")
        For Each column In {"AgencyID", "NumInfants", "CountNoPackage", "CountNBF"}
            ' The columns are untyped, so they hold strings, and the row's values are given as
            ' strings.
            table.Columns.Add(column)
        Next
        table.Rows.Add("010", "2", "1", "1")
        Dim definition As New WIC.Windows.Participant.FormulaSupplementOfBFIReportDefinition(data, New IReportParameter() {New ReportParameter("RPTHEADING", "Test State WIC Program"), New ReportParameter("REPORTPERIOD", "Month of December  2026"), New ReportParameter("USERNAME", "Clara C Clinic"), New ReportParameter("ENDOFLISTING", "Y")})
        ' The report file is found from the test's base directory, one level up, in Reports.
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "rptFormulaSupplementOfBFI.rpt")
        ' A new Guid in the name gives each run its own output file.
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-formula-supplementation-" & Guid.NewGuid().ToString("N") & ".pdf")

        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        File.Delete(output)
        ' The test expects the four values to appear in the file's text in order, separated by
        ' tabs.
        Assert.Contains("010" & vbTab & "2" & vbTab & "1" & vbTab & "1", text)
    End Sub

End Class
