' Builds the certification due summary report definition from the summary list items, the caller's
' parameters and the matching table mapping.
Imports WIC.Participant
Imports WIC.Reporting

Public Class CertificationDueSummaryReportDefinition
	Inherits TTXReportDefinition

	''' <summary>
	''' The path is fixed once at type initialization, as a Reports folder one level above the
	''' application base directory.
	''' </summary>
	Private Shared ReadOnly ReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\CertificationDueSummaryReport.rpt").ToString()
	Private Shared ReadOnly ReportParameters As IReportParameter() = New IReportParameter() _
	{
		New ReportParameter("parReportName", "Certification Due Summary")
	}

	Public Sub New(certificationDueSummaryListItems As CertificationDueSummaryListItems, reportParameters As IReportParameter())
		Name = "Certification Due Summary"
		ReportPath = ReportName
		Parameters = reportParameters
		Data = certificationDueSummaryListItems
		TTXTableMapping = New CertificationDueSummaryReportMapping()
	End Sub

End Class
