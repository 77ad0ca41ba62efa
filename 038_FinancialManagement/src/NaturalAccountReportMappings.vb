' Maps the NaturalAccount_ttx table to NaturalAccount, covering codes, the balance and type codes,
' two flags and audit fields.
Imports Wic.Reporting

Public Class NaturalAccountReportMappings
	Inherits TTXTableMapping

	Public Sub New()
		MyBase.New("NaturalAccount_ttx", "NaturalAccount")

		' Every pair uses identical names, so renaming a member means changing both strings here.
		TTXFieldMappings = New TTXFieldMapping() _
		  {
			New TTXFieldMapping("NaturalAccountCode", "NaturalAccountCode"), _
			New TTXFieldMapping("NaturalAccountName", "NaturalAccountName"), _
			New TTXFieldMapping("NormalAccountBalanceCode", "NormalAccountBalanceCode"), _
			New TTXFieldMapping("FinancialAccountTypeCode", "FinancialAccountTypeCode"), _
			New TTXFieldMapping("IsAgencyRequired", "IsAgencyRequired"), _
			New TTXFieldMapping("IsMandatoryAccount", "IsMandatoryAccount"), _
			New TTXFieldMapping("CreateUser", "CreateUser"), _
			New TTXFieldMapping("CreateDate", "CreateDate"), _
			New TTXFieldMapping("ModifyUser", "ModifyUser"), _
			New TTXFieldMapping("ModifyDate", "ModifyDate")
		  }
	End Sub
End Class
