' Maps the formula compliance report to its list item. Six identity and participation pairs are
' followed by eighteen container counts: contract, non-contract and special groups, each split
' into milk and soy and into concentrate, powder and ready forms, giving twenty-four pairs in all.
Imports WIC.Reporting


Public Class FormulaComplianceReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The base constructor is called first, as Visual Basic requires, so FormulaCompliance_TTX
        ' is in place before the counts are mapped.
        MyBase.New("FormulaCompliance_TTX", "FormulaComplianceListItem")

        ' Within the contract and non-contract groups, the ready-form pairs reorder their words:
        ' CountContMilkReady maps to CountContReadyMilk. The special pairs reorder differently,
        ' with CountSpecialMilkPow mapping to CountMilkSpecialPow and CountSpecialMilkReady
        ' mapping to CountReadyMilkSpecial. Match each new pair to the pattern of its own group
        ' rather than to a neighbour.
        TTXFieldMappings = New TTXFieldMapping() _
        {
         New TTXFieldMapping("WicStatus", "WicStatus"), _
         New TTXFieldMapping("AgencyId", "AgencyId"), _
         New TTXFieldMapping("AgencyName", "AgencyName"), _
         New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), _
         New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
         New TTXFieldMapping("ParticipationCYM", "ParticipationCYM"), _
         New TTXFieldMapping("CountContMilkCon", "CountContMilkCon"), _
         New TTXFieldMapping("CountContMilkPow", "CountContMilkPow"), _
         New TTXFieldMapping("CountContMilkReady", "CountContReadyMilk"), _
         New TTXFieldMapping("CountContSoyCon", "CountContSoyCon"), _
         New TTXFieldMapping("CountContSoyPow", "CountContSoyPow"), _
         New TTXFieldMapping("CountContSoyReady", "CountContReadySoy"), _
         New TTXFieldMapping("CountNContMilkCon", "CountNContMilkCon"), _
         New TTXFieldMapping("CountNContMilkPow", "CountNContMilkPow"), _
         New TTXFieldMapping("CountNContMilkReady", "CountNContReadyMilk"), _
         New TTXFieldMapping("CountNContSoyCon", "CountNContSoyCon"), _
         New TTXFieldMapping("CountNContSoyPow", "CountNContSoyPow"), _
         New TTXFieldMapping("CountNContSoyReady", "CountNContReadySoy"), _
         New TTXFieldMapping("CountSpecialMilkCont", "CountMilkSpecialCont"), _
         New TTXFieldMapping("CountSpecialMilkPow", "CountMilkSpecialPow"), _
         New TTXFieldMapping("CountSpecialMilkReady", "CountReadyMilkSpecial"), _
         New TTXFieldMapping("CountSpecialSoyCont", "CountSoySpecialCont"), _
         New TTXFieldMapping("CountSpecialSoyPow", "CountSoySpecialPow"), _
         New TTXFieldMapping("CountSpecialSoyReady", "CountReadySoySpecial")}
    End Sub

End Class
