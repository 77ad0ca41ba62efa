' Builds the delayed blood work report definition, binding the blood work list items and the
' caller's parameters to the report file and its table mapping.
Imports WIC.Participant
Imports WIC.Reporting

Public Class DelayedBloodWorkReportDefinition
	Inherits TTXReportDefinition

	''' <summary>
	''' Built once at type initialization from the application base directory.
	''' </summary>
	Private Shared ReadOnly ReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\DelayedBloodWorkReport.rpt").ToString()
	Private Shared ReadOnly ReportParameters As IReportParameter() = New IReportParameter() _
	{
		New ReportParameter("parReportName", "Delayed Blood Work Report")
	}

	Public Sub New(bloodWorkListItems As BloodWorkListItems, reportParameters As IReportParameter())
		Name = "Delayed Blood Work Report"
		ReportPath = ReportName
		Parameters = reportParameters
		Data = bloodWorkListItems
		TTXTableMapping = New DelayedBloodWorkReportMapping()
	End Sub

End Class
