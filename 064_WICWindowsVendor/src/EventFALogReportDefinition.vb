' Defines the Action Date Due report over FAEventActionDateListItems and adds a subreport named
' EventSubReport that reads the same items; both use EventFALogReportMappings to turn items into
' rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text
Public Class EventFALogReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\ActionDates.rpt").ToString

    Sub New(ByVal data As FAEventActionDateListItems, ByVal reportParameters() As IReportParameter)
        Name = "Action Date Due Report"
        ReportPath = ReportName
        Parameters = reportParameters
        Me.Data = data
        TTXTableMapping = New EventFALogReportMappings()

        Me.Parameters = reportParameters
        ' Each definition gets its own subreport collection, and the subreport is attached only
        ' once it is fully configured.
        Me.SubReportDefinitions = New SubReportDefinitions()
        Dim ReportDefined As New SubReportDefinition()
        ReportDefined.SubReportName = "EventSubReport"
        ReportDefined.Data = data
        ReportDefined.TTXTableMapping = New EventFALogReportMappings


        Me.SubReportDefinitions.Add(ReportDefined)
    End Sub

End Class
