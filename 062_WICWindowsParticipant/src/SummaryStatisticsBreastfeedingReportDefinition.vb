' Builds the settings for the breastfeeding summary statistics report from one typed list. It
' binds the list and parameters to SummaryStatisticsBreastfeedingReport.rpt through a single table
' mapping and adds no subreports.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class SummaryStatisticsBreastfeedingReportDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\SummaryStatisticsBreastfeedingReport.rpt")

    Public Sub New(ByVal SummaryStatisticsBreastfeedingListItems As SummaryStatisticsBreastfeedingListItems, ByVal reportParameters As IReportParameter())

        Me.Name = "Summary Statistics Breastfeeding"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = SummaryStatisticsBreastfeedingListItems
        ' A new mapping instance is created for each definition and supplies the table shape the
        ' .rpt file reads from the list.
        Me.TTXTableMapping = New SummaryStatisticsBreastfeedingReportMapping
    End Sub
End Class
