' Describes the Rebate Projection report for the TTXReportDefinition base: a fixed .rpt path,
' RebateProjectionListItems data, caller parameters and its mapping.
Imports Wic.Reporting

Public Class RebateProjectionReportDefinition
	Inherits TTXReportDefinition

	Private Shared ReadOnly ReportName As String

	Shared Sub New()
		Dim psb As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
		ReportName = psb.Append("..\Reports\rptRebateProjection.rpt").ToString()

	End Sub

	''' <summary>
	''' No default parameters exist here, so the caller's array is the only parameter source.
	''' </summary>
	Public Sub New(ByVal rebateProjectionListItems As WIC.FinancialManagement.RebateProjectionListItems, ByVal reportParameters As IReportParameter())
		MyBase.Name = "Rebate Projection Report"
		MyBase.ReportPath = RebateProjectionReportDefinition.ReportName
		MyBase.Parameters = reportParameters
		MyBase.Data = rebateProjectionListItems
		MyBase.TTXTableMapping = New RebateProjectionReportMapping()
	End Sub
End Class
