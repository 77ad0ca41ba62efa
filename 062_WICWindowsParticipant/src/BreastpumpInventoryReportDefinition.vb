' Configures the breast pump inventory report in detail or summary form, both under the same
' report name. Each form uses the summary list items as its main data and attaches subreports. The
' inventory list items reach only the summary form's inventory subreport.
Imports WIC.Inventory
Imports WIC.Reporting

''' <summary>
''' Report definition for the breast pump inventory report.
''' </summary>
Public Class BreastpumpInventoryReportDefinition
	Inherits TTXReportDefinition

	''' <summary>
	''' Name of the report.
	''' </summary>
	Private Shared ReadOnly SummaryReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptBreastpumpInventory.rpt").ToString()
	Private Shared ReadOnly DetailsReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptBreastpumpInventoryDetails.rpt"

	Public Sub New(summaryData As BPInventoryReportListItems, inventoryReportListItems As InventoryReportListItems, reportParameters As WIC.Reporting.IReportParameter(), isDetail As Boolean)
		Name = "Inventory Report"
		If isDetail Then
			ReportPath = DetailsReportName
			Parameters = reportParameters
			' In detail mode the same summary items feed both the main report and the
			' AgencySummaryListing subreport, each through its own mapping instance.
			Data = summaryData
			TTXTableMapping = New BreastPumpInventoryReportSummaryMapping()
			SubReportDefinitions = New SubReportDefinitions()
			Dim serviceTypeListing As SubReportDefinition = New SubReportDefinition()
			serviceTypeListing.SubReportName = "AgencySummaryListing"
			serviceTypeListing.Data = summaryData
			serviceTypeListing.TTXTableMapping = New BreastPumpInventoryReportSummaryMapping()
			SubReportDefinitions.Add(serviceTypeListing)
		Else
			ReportPath = SummaryReportName
			Parameters = reportParameters
			Data = summaryData
			' One mapping instance, given a specific TTX table name, is shared by the main report
			' and the AgencyListing subreport, so changing its table name affects both.
			Dim summarMapiing As BreastPumpInventoryReportSummaryMapping = New BreastPumpInventoryReportSummaryMapping()
			summarMapiing.TTXTableName = "BreastPumpInventoryReportSummary_ttx"
			TTXTableMapping = summarMapiing
			SubReportDefinitions = New SubReportDefinitions()

			Dim agencyListing As SubReportDefinition = New SubReportDefinition()
			agencyListing.SubReportName = "AgencyListing"
			agencyListing.Data = summaryData
			agencyListing.TTXTableMapping = summarMapiing
			SubReportDefinitions.Add(agencyListing)

			Dim inventoryListing As SubReportDefinition = New SubReportDefinition()
			' This subreport is named by its .rpt file name, unlike the other subreport names, and
			' takes the inventory list items through their own mapping.
			inventoryListing.SubReportName = "BreastpumpInventorySummary.rpt"
			inventoryListing.Data = inventoryReportListItems
			inventoryListing.TTXTableMapping = New BreastpumpInventoryReportMapping()
			SubReportDefinitions.Add(inventoryListing)
		End If
	End Sub
End Class
