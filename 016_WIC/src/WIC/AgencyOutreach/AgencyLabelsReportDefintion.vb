' Describes the address label report, pairing its report file and one report-name parameter with
' the given OutreachAgencies and an AgencyLabelsReportMapping.
Imports System.Text
Imports WIC.Reporting
Imports WIC.Utilities

Namespace WIC.AgencyOutreach
Public Class AgencyLabelsReportDefintion
    Inherits TTXReportDefinition

#Region "Constants"
    ''' <summary>
    ''' Resolved once per process, from a Reports folder one level above the application's base
    ''' directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptAgencyLabelsReport.rpt").ToString()
    Private Shared ReadOnly ReportParameters() As IReportParameter = New IReportParameter() {New ReportParameter("parReportName", "Outreach Listing Report")}
#End Region

    Public Sub New(ByVal outreachAgencies As OutreachAgencies)
        Name = "Address Label Notice"
        ReportPath = ReportName
        Parameters = ReportParameters
        Data = outreachAgencies
        TTXTableMapping = New AgencyLabelsReportMapping
    End Sub

End Class
End Namespace
