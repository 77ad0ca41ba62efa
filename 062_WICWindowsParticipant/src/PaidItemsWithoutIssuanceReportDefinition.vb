' Describes the items paid without issuance report, binding the food instrument list items through
' PaidItemsWithoutIssuanceReportMapping to PaidWithoutIssuance.rpt.
Imports WIC.Reporting
Public Class PaidItemsWithoutIssuanceReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "PaidWithoutIssuance.rpt"
    Public Sub New(ByVal data As WIC.FoodInstruments.PaidWithoutIssuanceListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "WIC List Of Items Paid Without Issuance Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New PaidItemsWithoutIssuanceReportMapping
    End Sub
End Class
