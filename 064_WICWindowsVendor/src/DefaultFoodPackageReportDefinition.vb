' Defines the Default Food Package report and one embedded subreport named EventSubReport, both
' fed the same dsDefaultFoodPackageReportData object.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class DefaultFoodPackageReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\DefaultFoodPackage.rpt").ToString

    Sub New(ByVal data As dsDefaultFoodPackageReportData, ByVal reportParameters() As IReportParameter)
        Name = "Default Food Package Report"
        ReportPath = ReportName
        Parameters = reportParameters
        Me.Data = data
        ' The main report and the subreport each get their own EventFALogReportMappings instance
        ' over the shared data.
        TTXTableMapping = New EventFALogReportMappings()

        Me.Parameters = reportParameters
        ' A fresh SubReportDefinitions collection is created for each instance, so separate
        ' definitions never share a subreport list.
        Me.SubReportDefinitions = New SubReportDefinitions()
        Dim ReportDefined As New SubReportDefinition()
        ReportDefined.SubReportName = "EventSubReport"
        ReportDefined.Data = data
        ReportDefined.TTXTableMapping = New EventFALogReportMappings


        ' The subreport is added only after its name, data and mapping are set.
        Me.SubReportDefinitions.Add(ReportDefined)
    End Sub

End Class
