' Maps the FinancialAccount_ttx table to FinancialAccount, pairing each of six fields with the
' same-named member.
Imports Wic.Reporting

Public Class FinancialAccountReportMappings
	Inherits TTXTableMapping

	Public Sub New()
		MyBase.New("FinancialAccount_ttx", "FinancialAccount")

		TTXFieldMappings = New TTXFieldMapping() _
		  {
			New TTXFieldMapping("FinancialAccountCode", "FinancialAccountCode"), _
			New TTXFieldMapping("FinancialAccountName", "FinancialAccountName"), _
			New TTXFieldMapping("CreateUser", "CreateUser"), _
			New TTXFieldMapping("CreateDate", "CreateDate"), _
			New TTXFieldMapping("ModifyUser", "ModifyUser"), _
			New TTXFieldMapping("ModifyDate", "ModifyDate")
		  }
	End Sub
End Class
