' Describes the Natural Account report for the TTXReportDefinition base: a fixed .rpt path beside
' the application, a title, caller parameters, NaturalAccounts data and its field mapping.
Imports Wic.Reporting

Public Class NaturalAccountReportDefinition
	Inherits TTXReportDefinition

	Private Shared ReadOnly ReportName As String
	Private Shared ReadOnly ReportParameters As IReportParameter()

	''' <summary>
	''' Runs once before first use, so every instance shares one path.
	''' </summary>
	Shared Sub New()
		Dim psb As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
		ReportName = psb.Append("..\Reports\NaturalAccount.rpt").ToString()


		ReportParameters = New IReportParameter() _
		  {
			New ReportParameter("parReportName", "Natural Account Report")
		  }
	End Sub

	''' <summary>
	''' The parameters passed in are used, not the shared ReportParameters array.
	''' </summary>
	Public Sub New(ByVal NaturalAccounts As WIC.FinancialManagement.NaturalAccounts, _
				   ByVal reportParameters As IReportParameter())
		MyBase.Name = "Natural Account Report"
		MyBase.ReportPath = NaturalAccountReportDefinition.ReportName
		MyBase.Parameters = reportParameters
		MyBase.Data = NaturalAccounts
		MyBase.TTXTableMapping = New NaturalAccountReportMappings()
	End Sub
End Class
