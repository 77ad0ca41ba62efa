' Configures the breastfeeding item consigned inventory report in either detail or summary form.
' Both forms feed the same consigned list items through the same table mapping and pass the
' caller's parameters. Only the detail form attaches a subreport, which receives the separate
' inventory list items, so that argument is read only when isDetail is True.
Imports WIC.Inventory
Imports WIC.Reporting

''' <summary>
''' Report definition for the breastfeeding item consigned inventory report.
''' </summary>
Public Class BFInventoryConsignedDetailReportDefinition
	Inherits TTXReportDefinition

	''' <summary>
	''' Name of the report.
	''' </summary>
	Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\BFInventoryConsignedDetail.rpt"
	''' <summary>
	''' Both paths are computed once, when the type initializes, by appending a Reports path one
	''' level above the application base directory.
	''' </summary>
	Private Shared ReadOnly summReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\BFInventoryConsignedSummary.rpt"

	Public Sub New(reportData As BFInventoryConsignedReportListItems, inventoryReportListItems As InventoryReportListItems, reportParameters As WIC.Reporting.IReportParameter(), isDetail As Boolean)
		If isDetail Then
			Name = "Breastfeeding Item Inventory Report - Detail"
			ReportPath = ReportName
			Parameters = reportParameters
			Data = reportData
			TTXTableMapping = New BFInventoryConsignedDetailReportMapping()
			SubReportDefinitions = New SubReportDefinitions()
			Dim serviceTypeListing As SubReportDefinition = New SubReportDefinition()
			serviceTypeListing.SubReportName = "BreastFeedingItemInventory"
			serviceTypeListing.Data = inventoryReportListItems
			serviceTypeListing.TTXTableMapping = New BreastfeedingInventoryReportMapping()
			SubReportDefinitions.Add(serviceTypeListing)
		Else
			Name = "Breastfeeding Item Inventory Report - Summary"
			ReportPath = summReportName
			Parameters = reportParameters
			Data = reportData
			TTXTableMapping = New BFInventoryConsignedDetailReportMapping()
		End If
	End Sub
End Class
