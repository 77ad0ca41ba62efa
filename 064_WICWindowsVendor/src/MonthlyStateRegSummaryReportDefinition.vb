' Defines the Monthly State Registration Summary report; it takes the same
' StateRegistrationListItems and row mapping as the listing report and differs only in its name
' and its StateRegistrationSum.rpt layout.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class MonthlyStateRegSummaryReportDefinition : Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\StateRegistrationSum.rpt").ToString
    Private Shared ReadOnly ReportParameters() As IReportParameter = {New ReportParameter("parReportName", "Monthly State Registration Summary Listing")}

    Public Sub New(ByVal StateRegistrationListItems As StateRegistrationListItems, ByVal reportParameters() As IReportParameter)
        Name = "Monthly State Registration Summary Listing"
        ReportPath = ReportName
        ' The caller's array is used as given; the shared field of the same name, with its preset
        ' report name, is hidden by it.
        Parameters = reportParameters
        Me.Data = StateRegistrationListItems
        TTXTableMapping = New MonthlyStateRegListingReportMappings()
    End Sub

End Class
