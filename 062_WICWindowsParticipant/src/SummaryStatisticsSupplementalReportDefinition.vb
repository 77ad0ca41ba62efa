' Builds the settings for the supplemental summary statistics report from two lists of the same
' type. The children's list drives the main report, and the women's list drives a single
' subreport, "WomanRCProfile". Both parts use the same mapping class.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class SummaryStatisticsSupplementalReportDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\SummaryStatisticsSupplementalReport.rpt")

    Public Sub New(ByVal KidsSummaryListItems As SummaryStatisticsSupplementalListItems, ByVal WomenSummaryListItems As SummaryStatisticsSupplementalListItems, ByVal reportParameters As IReportParameter())

        Me.Name = "Summary Statistics Supplemental"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        ' Only the children's list goes to the main report; the women's list reaches the output
        ' only through the subreport below.
        Me.Data = KidsSummaryListItems
        Me.TTXTableMapping = New SummaryStatisticsSupplementalReportMapping

        Dim WomenRiskCAssignSTRpt As New SubReportDefinition()
        WomenRiskCAssignSTRpt.SubReportName = "WomanRCProfile"
        WomenRiskCAssignSTRpt.Data = WomenSummaryListItems
        ' Because both lists share one type, the same mapping class serves both, but as a separate
        ' instance so neither part changes the other's mapping.
        WomenRiskCAssignSTRpt.TTXTableMapping = New SummaryStatisticsSupplementalReportMapping

        ' The collection is created here so that the subreport below is its only entry.
        SubReportDefinitions = New SubReportDefinitions()

        Me.SubReportDefinitions.Add(WomenRiskCAssignSTRpt)

    End Sub
End Class
