' Defines the comparison of pre and post certifications report, which carries one subreport. Both
' the main report and the subreport read the same comparison items, each through a separate new
' instance of the same mapping type.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class ComparisonOfPreAnaPostCertReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReportParameters() As IReportParameter

    ''' <summary>
    ''' Resolved once at type load relative to the application base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\ComparisonOfPreAndPostCert.rpt"

    Public Sub New(ByVal data As WIC.CaseloadMgmt.ComparisonOfPreAndPostCertListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Comparison Of Pre And Post Certifications Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New ComparisonOfPreAnaPostCertReportMapping()
        ' Created empty and filled with one subreport definition below.
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()
        Dim subReportDefinition As New WIC.Reporting.SubReportDefinition()
        subReportDefinition.SubReportName = "ComparisonOfPreAndPostCertSummary.rpt"
        subReportDefinition.Data = data
        subReportDefinition.TTXTableMapping = New ComparisonOfPreAnaPostCertReportMapping()
        Me.SubReportDefinitions.Add(subReportDefinition)

    End Sub

End Class
