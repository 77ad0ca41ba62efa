' Builds the definition for the alternate authorized representative form, picking the English or
' Spanish report file by a language code and passing the caller's parameters through.
Imports WIC.Reporting

Public Class AlternateAuthorizedRepresenativeFormDefinition
	Inherits TTXReportDefinition

	Private Shared ReadOnly ReportNameEnglish As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AlternateAuthorizedRepresenativeForm.rpt").ToString()
	Private Shared ReadOnly ReportNameSpanish As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AlternateAuthorizedRepresentativeFormSpanish.rpt").ToString()
	Private Const Spanish As String = "A"

	Public Sub New(reportParameters As WIC.Reporting.IReportParameter(), language As String)
		Name = "Display Report"
		' Only the exact code "A" picks the Spanish file; any other value, Nothing included, gets
		' the English file.
		If language = Spanish Then
			ReportPath = ReportNameSpanish
		Else
			ReportPath = ReportNameEnglish
		End If

		Parameters = reportParameters
	End Sub
End Class
