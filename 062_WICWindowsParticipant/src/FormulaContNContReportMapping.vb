' Maps the contract versus non-contract formula report to its list item. It uses eighteen pairs
' covering status, agency, service site, participation and contract and non-contract milk and soy
' counts, with no special-formula group.
Imports WIC.Reporting


Public Class FormulaContNContReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The base call sets ContractNonContractFormula_TTX and the list item name first, because
        ' it must be the opening statement.
        MyBase.New("ContractNonContractFormula_TTX", "FormulaContNContReportListItem")

        ' The contract ready-form counts are listed near the end under the first names
        ' CountReadyMilk and CountReadySoy, and they map to CountContReadyMilk and
        ' CountContReadySoy. The non-contract ready pairs keep the same name on both sides.
        TTXFieldMappings = New TTXFieldMapping() _
        {
            New TTXFieldMapping("WicStatus", "WicStatus"), _
            New TTXFieldMapping("AgencyId", "AgencyId"), _
            New TTXFieldMapping("AgencyName", "AgencyName"), _
            New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
            New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
            New TTXFieldMapping("CountContMilkCon", "CountContMilkCon"), _
            New TTXFieldMapping("CountContMilkPow", "CountContMilkPow"), _
            New TTXFieldMapping("CountContSoyCon", "CountContSoyCon"), _
            New TTXFieldMapping("CountContSoyPow", "CountContSoyPow"), _
            New TTXFieldMapping("CountNContMilkCon", "CountNContMilkCon"), _
            New TTXFieldMapping("CountNContMilkPow", "CountNContMilkPow"), _
            New TTXFieldMapping("CountNContReadyMilk", "CountNContReadyMilk"), _
            New TTXFieldMapping("CountNContSoyCon", "CountNContSoyCon"), _
            New TTXFieldMapping("CountNContSoyPow", "CountNContSoyPow"), _
            New TTXFieldMapping("CountNContReadySoy", "CountNContReadySoy"), _
            New TTXFieldMapping("CountReadyMilk", "CountContReadyMilk"), _
            New TTXFieldMapping("CountReadySoy", "CountContReadySoy"), _
            New TTXFieldMapping("ParticipationCYM", "ParticipationCYM")}
    End Sub

End Class
