' Sets up the inventory report definition, choosing the full or summary report file by a flag,
' while the data, parameters and table mapping stay the same for both.
Imports WIC.Inventory
Imports WIC.Reporting

Public Class BreastfeedingInventoryReportDefinition
	Inherits TTXReportDefinition

	Private Shared ReadOnly ReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\BreastpumpInventory.rpt").ToString()
	Private Shared ReadOnly SummaryReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\BreastpumpInventorySummary.rpt").ToString()

	Public Sub New(inventoryReportListItems As InventoryReportListItems, reportParameters As WIC.Reporting.IReportParameter(), flag As Boolean)
		Name = "Inventory Report"
		' True selects the full report file; False selects the summary file.
		If flag Then
			ReportPath = ReportName
		Else
			ReportPath = SummaryReportName
		End If
		Parameters = reportParameters
		Data = inventoryReportListItems

		TTXTableMapping = New BreastfeedingInventoryReportMapping()
	End Sub
End Class
