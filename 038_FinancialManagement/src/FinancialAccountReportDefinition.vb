' Describes the Financial Account report: its .rpt path, title, caller's parameters,
' FinancialAccounts data and TTX field mapping, all passed to the TTXReportDefinition base.
Imports Wic.Reporting

Public Class FinancialAccountReportDefinition
	Inherits TTXReportDefinition

	Private Shared ReadOnly ReportName As String
	Private Shared ReadOnly ReportParameters As IReportParameter()

	Shared Sub New()
		' Resolved once per application domain, relative to the base directory.
		Dim psb As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
		ReportName = psb.Append("..\Reports\FinancialAccount.rpt").ToString()


		ReportParameters = New IReportParameter() _
		  {
			New ReportParameter("parReportName", "Financial Account Report")
		  }
	End Sub

	''' <summary>
	''' Stores the caller's parameter array and data collection as given.
	''' </summary>
	Public Sub New(ByVal FinancialAccounts As WIC.FinancialManagement.FinancialAccounts, _
				   ByVal reportParameters As IReportParameter())
		MyBase.Name = "Financial Account Report"
		MyBase.ReportPath = FinancialAccountReportDefinition.ReportName
		MyBase.Parameters = reportParameters
		MyBase.Data = FinancialAccounts
		MyBase.TTXTableMapping = New FinancialAccountReportMappings()
	End Sub
End Class
