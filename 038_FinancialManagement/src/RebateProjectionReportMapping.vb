' Maps the RebateProjection_ttx table onto RebateProjectionListItem, one pair per projected rebate
' field.
Imports Wic.Reporting


Public Class RebateProjectionReportMapping
	Inherits TTXTableMapping

	Public Sub New()
		MyBase.New("RebateProjection_ttx", "RebateProjectionListItem")

		' Upper-case report field names pair with item member names, and several differ.
		' ACTUALPRICE maps to ActualRedeemedPrice, MONTHOFREDEMPTION to RedemptionMonth and
		' PEERGROUP to PeerGroupId, so a rename must keep each pair aligned.
		TTXFieldMappings = New TTXFieldMapping() _
		  {
			New TTXFieldMapping("ACTUALPRICE", "ActualRedeemedPrice"), _
			New TTXFieldMapping("AVERAGEPRICE", "AveragePrice"), _
			New TTXFieldMapping("BASEFOODCATEGORYID", "BaseFoodCategoryId"), _
			New TTXFieldMapping("DESCRIPTION", "Description"), _
			New TTXFieldMapping("DISTRIBUTIONITEMID", "DistributionItemId"), _
			New TTXFieldMapping("ESTIMATEDUNITS", "EstimatedUnits"), _
			New TTXFieldMapping("FOODSUBCATEGORY", "FoodSubCategory"), _
			New TTXFieldMapping("FORMULAFORMULATION", "FormulaFormulation"), _
			New TTXFieldMapping("FORMULATYPE", "FormulaType"), _
			New TTXFieldMapping("ISSUEMONTH", "IssueMonth"), _
			New TTXFieldMapping("MONTHOFREDEMPTION", "RedemptionMonth"), _
			New TTXFieldMapping("PEERGROUP", "PeerGroupId"), _
			New TTXFieldMapping("REBATEPERUNIT", "RebatePerUnit"), _
			New TTXFieldMapping("SUPPLIERID", "SupplierId"), _
			New TTXFieldMapping("SUPPLIERNAME", "SupplierName")
		  }
	End Sub
End Class
