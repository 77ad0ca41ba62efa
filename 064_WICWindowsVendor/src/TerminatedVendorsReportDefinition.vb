' Defines the Terminated Vendors report: the TerminatedVendors collection becomes the data,
' TerminatedVendors.rpt is the layout, and TerminatedVendorsReportMappings converts the collection
' into report rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text
Public Class TerminatedVendorsReportDefinition : Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\TerminatedVendors.rpt").ToString
    Private Shared ReadOnly ReportParameters() As IReportParameter = {New ReportParameter("parReportName", "Terminated Vendors Report")}

    Public Sub New(ByVal TerminatedVendors As TerminatedVendors, ByVal reportParameters() As IReportParameter)
        Name = "Terminated Vendors Report"
        ReportPath = ReportName
        ' The constructor argument hides the shared field preset with parReportName, so only the
        ' caller's parameters are passed.
        Parameters = reportParameters
        Data = TerminatedVendors
        TTXTableMapping = New TerminatedVendorsReportMappings()
    End Sub
End Class
