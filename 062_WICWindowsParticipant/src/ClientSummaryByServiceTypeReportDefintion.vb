' Builds the client summary by service type report definition from the summary list items, the
' caller's parameters and its table mapping.
Imports WIC.Participant
Imports WIC.Reporting

Public Class ClientSummaryByServiceTypeReportDefintion
	Inherits TTXReportDefinition

	''' <summary>
	''' Resolved once, when the type initializes.
	''' </summary>
	Private Shared ReadOnly ReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\ClientSummaryByServiceType.rpt").ToString()

	Public Sub New(ClientSummaryListItems As ClientSummaryListItems, reportParameters As IReportParameter())
		Name = "Client Summary By Service Type Report"
		ReportPath = ReportName
		Parameters = reportParameters
		Data = ClientSummaryListItems
		TTXTableMapping = New ClientSummaryByServiceTypeReportMapping()
	End Sub
End Class
