' Maps the vendor profile report's RedemptionHistory sub-report onto
' VendorProfileRedemptionListItem data.
Imports WIC.Reporting

Public Class VendorProfileRedemptionReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("VendorProfileRedemption", "VendorProfileRedemptionListItem")
        ' Report fields pair with item properties: MONTHOFREDEMPTION feeds MonthOfRedemption and
        ' TOTALAMTREEDEMED feeds TotalAmountRedeemed.
        Me.TTXFieldMappings = New TTXFieldMapping() { _
                               New TTXFieldMapping("CREATEDTTM", "CreateDate"), _
                               New TTXFieldMapping("MONTHOFREDEMPTION", "MonthOfRedemption"), _
                               New TTXFieldMapping("TOTALAMTREEDEMED", "TotalAmountRedeemed"), _
                               New TTXFieldMapping("VENDORID", "VendorId")}

    End Sub
End Class
