Imports System.IO
Imports WIC.Reporting
Imports WIC.Windows.Reporting

''' <summary>
''' P8 the state office report list: Breastfeeding Initiation and WIC Participation per FNS-798 through their
''' shipped definitions with the parameters their invokers (062 BFInitiationReportInvoker, WicParticipationPerFNS798Invoker)
''' set: the default ones of the definition, and the invoker's own (the sub-title and description; the month headings M0-M11).
''' </summary>
Public Class StateReportDefinitionTests

    Private Shared Function Run(ByVal reportFile As String, ByVal own As ReportParameter()) As String
        Dim data As New DataSet()
        data.Tables.Add("Data_TTX").Columns.Add("AgencyId")
        data.Tables(0).Rows.Add("010")
        Dim path As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", reportFile)
        Dim parameters As List(Of ReportParameter) = New TTXReportDefinition().GetDataDrivenCrystalParameters(False)
        parameters.AddRange(own)
        Dim definition As New TTXReportDefinition(reportFile, path, parameters.ToArray(), data)
        Dim output As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "wic-state-" & Guid.NewGuid().ToString("N") & ".pdf")
        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))
        Dim text As String = File.ReadAllText(output)
        File.Delete(output)
        Return text
    End Function

    <Fact>
    Public Sub BreastfeedingInitiationAndFns798TakeTheParametersTheirInvokersSet()
        Dim initiation As String = Run("BreastfeedingInitiation.rpt", {New ReportParameter("RPTSUBTITLE", "Detail Report"), New ReportParameter("DESCRIPTION", "Enrolled Infants Based on Selected Birthdates")})
        Assert.Contains("RPTSUBTITLE: Detail Report", initiation)
        Dim months = Enumerable.Range(0, 12).Select(Function(i) New ReportParameter("M" & i, New Date(2026, i + 1, 1).ToString("MMM yyyy"))).ToList()
        months.AddRange({New ReportParameter("AVG", "C/O AVG"), New ReportParameter("ReportBy", "State"), New ReportParameter("RowCount", "1")})
        Dim fns798 As String = Run("ParticipationPer798.rpt", months.ToArray())
        Assert.Contains("M11: Dec 2026", fns798)
    End Sub

End Class
