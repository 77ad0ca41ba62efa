' Defines the Vendor Training History report, pairing the TrainingHistory.rpt layout with the
' caller's history list items and parameters, with TrainingHistoryReportMappings building the
' report rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class TrainingHistoryReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\TrainingHistory.rpt").ToString
    Private Shared ReadOnly ReportParameters() As IReportParameter = {New ReportParameter("parReportName", "Vendor Training History")}

    Public Sub New(ByVal TrainingHistoryReportListItems As TrainingHistoryReportListItems, ByVal reportParameters() As IReportParameter)
        Name = "Vendor Training History"
        ReportPath = ReportName
        ' This is the argument, not the shared ReportParameters field; VB names ignore case, so
        ' the argument hides that field and its preset entry.
        Parameters = reportParameters
        Data = TrainingHistoryReportListItems
        TTXTableMapping = New TrainingHistoryReportMappings()
    End Sub

End Class
