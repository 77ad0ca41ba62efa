' Defines the Monthly State Registration Listing report: the StateRegistration.rpt layout, the
' caller's parameters and the registration list items, with MonthlyStateRegListingReportMappings
' turning items into rows.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text
Public Class MonthlyStateRegListingReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\StateRegistration.rpt").ToString
    Private Shared ReadOnly ReportParameters() As IReportParameter = {New ReportParameter("parReportName", "Monthly State Registration Listing")}

    Public Sub New(ByVal StateRegistrationListItems As StateRegistrationListItems, ByVal reportParameters() As IReportParameter)
        Name = "Monthly State Registration Listing"
        ReportPath = ReportName
        ' This is the constructor argument, which hides the shared field preset with
        ' parReportName, so that preset entry is not passed on.
        Parameters = reportParameters
        Data = StateRegistrationListItems
        TTXTableMapping = New MonthlyStateRegListingReportMappings()
    End Sub

End Class
