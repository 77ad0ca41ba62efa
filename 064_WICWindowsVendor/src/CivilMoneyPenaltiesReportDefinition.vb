' Sets up the Vendor Civil Money Penalties report: the penalty list items become the report data,
' and CivilMoneyPenaltiesReportMapping copies each item into a detail row when the report is
' filled.
Imports WIC.Vendor

Imports WIC.Reporting
Imports System.Text

Public Class CivilMoneyPenaltiesReportDefinition : Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\VendorCivilMoneyPenalties.rpt").ToString
    Private Shared ReportParameters() As IReportParameter
    Public Sub New(ByVal data As CivilMoneyPenaltyListItems, ByVal reportParameters() As IReportParameter)
        Name = "Vendor Civil Money Penalties Report"
        ReportPath = ReportName
        ' The argument is used as given; it hides the shared ReportParameters field of the same
        ' name.
        Parameters = reportParameters
        Me.Data = data
        TTXTableMapping = New CivilMoneyPenaltiesReportMapping()
    End Sub
End Class
