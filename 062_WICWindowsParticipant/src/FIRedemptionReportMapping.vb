' Maps the food instrument redemption report to its list item. The pairs carry agency and service
' site identity, the WIC status, and per-type issued, redeemed and amount figures alongside
' overall issued and redeemed totals.
Imports WIC.Reporting


Public Class FIRedemptionReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The base constructor call must precede the array assignment; FoodInstrumentRedemption is
        ' passed without a _TTX suffix.
        MyBase.New("FoodInstrumentRedemption", "FIRedemptionListItem")

        ' Most pairs repeat the same name on both sides, apart from letter case in the ID pairs;
        ' Priority is the exception and maps to PriorityCode.
        TTXFieldMappings = New TTXFieldMapping() _
        {
             New TTXFieldMapping("AgencyID", "AgencyId"), _
             New TTXFieldMapping("AgencyDesc", "AgencyDesc"), _
             New TTXFieldMapping("ServiceSiteID", "ServiceSiteId"), _
             New TTXFieldMapping("ServiceSiteDesc", "ServiceSiteDesc"), _
             New TTXFieldMapping("WICStatus", "WicStatus"), _
             New TTXFieldMapping("FIType", "FIType"), _
             New TTXFieldMapping("FITypeNumIssued", "FITypeNumIssued"), _
             New TTXFieldMapping("FITypeRedeemed", "FITypeRedeemed"), _
             New TTXFieldMapping("FIAmountRedeemed", "FIAmountRedeemed"), _
             New TTXFieldMapping("TotalFIIssued", "TotalFIIssued"), _
             New TTXFieldMapping("TotalFIRedeemed", "TotalFIRedeemed"), _
             New TTXFieldMapping("Priority", "PriorityCode")}
    End Sub

End Class
