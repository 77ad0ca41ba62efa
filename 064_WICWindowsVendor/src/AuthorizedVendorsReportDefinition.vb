' Builds the Enrolled Vendors report definition: the constructor fills the base class with the
' AuthorizedVendors.rpt path, the caller's parameters, the vendor list items as data and the
' mapping object that converts them to rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text
Public Class AuthorizedVendorsReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AuthorizedVendors.rpt").ToString
    Private Shared ReadOnly ReportParameters() As IReportParameter = {New ReportParameter("parReportName", "Enrolled (Authorized) Vendors Report")}

    Public Sub New(ByVal AuthorizedVendorListItems As AuthorizedVendorListItems, ByVal reportParameters() As IReportParameter)
        Name = "Authorized Vendors Report"
        ReportPath = ReportName
        ' VB names ignore case, so this is the constructor argument, which hides the shared
        ' ReportParameters field; the field's preset entry is not what gets passed on.
        Parameters = reportParameters
        Data = AuthorizedVendorListItems
        TTXTableMapping = New AuthorizedVendorsReportMappings()
    End Sub

End Class
