' Builds the certification ineligibility notice report definition, binding the notice list items
' to their table mapping and using the caller's parameter array.
Imports WIC.Participant
Imports WIC.Reporting

Public Class CertInelibilityNoticeAddressLabelsReportDefinition
	Inherits TTXReportDefinition

	''' <summary>
	''' The report file path is resolved once, at type initialization, relative to the application
	''' base directory.
	''' </summary>
	Private Shared ReadOnly ReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\CertificationDueSummaryReport.rpt").ToString()
	Private Shared ReadOnly ReportParameters As IReportParameter() = New IReportParameter() _
	{
		New ReportParameter("parReportName", "Certification Ineligibility Notice")
	}

	Public Sub New(CertificationIneligibilityNoticeListItems As CertificationIneligibilityNoticeListItems, reportParameters As IReportParameter())
		Name = "Certification Ineligibility Notice"
		ReportPath = ReportName
		Parameters = reportParameters
		Data = CertificationIneligibilityNoticeListItems
		TTXTableMapping = New CertInelibilityNoticeAddressLabelsReportMapping()
	End Sub

End Class
