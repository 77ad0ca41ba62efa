' Maps report data named VendorRedemptionHistory onto RedemptionHistoryItem objects, the items
' that VendorRedemptionHistoryReportDefinition passes as its report data.
Imports WIC.Reporting

Public Class VendorRedemptionHistoryReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("VendorRedemptionHistory", "RedemptionHistoryItem")
        ' Each report field pairs with an item property, for example MONTHOFREDEMPTION with
        ' MonthYearOfRedemption, NUMFIREDEEMED with FoodInstrumentsRedeemedCount and
        ' NUMFIREDEEMEDFISCAL with FiscalYearChecksCount.
        Me.TTXFieldMappings = New TTXFieldMapping() { _
                           New TTXFieldMapping("VENDORID", "VendorID"), _
                           New TTXFieldMapping("VENDORNAME", "VendorName"), _
                           New TTXFieldMapping("STAMPNUMBER", "StampNumber"), _
                           New TTXFieldMapping("MONTHOFREDEMPTION", "MonthYearOfRedemption"), _
                           New TTXFieldMapping("NUMFIREDEEMED", "FoodInstrumentsRedeemedCount"), _
                           New TTXFieldMapping("TOTALAMTREEDEMED", "FoodInstrumentsRedeemedAmount"), _
                           New TTXFieldMapping("NUMFIREDEEMEDFISCAL", "FiscalYearChecksCount")}

    End Sub
End Class
