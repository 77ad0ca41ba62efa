' Maps sixteen fields of BPInventoryReportListItem onto BreastpumpInventory_ttx, the same table
' name the detail breastpump mapping uses. This field set is built around agency, clinic site,
' transaction date, and consigned, issued and loaned unit counts.
Imports WIC.Reporting

Public Class BreastPumpInventoryReportSummaryMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("BreastpumpInventory_ttx", "BPInventoryReportListItem")

        'Define the schema
        Dim fields(15) As TTXFieldMapping
        ' ProductID and AgencyID end in a capital D here, while other mappings use ProductId and
        ' AgencyId. The names are passed exactly as written, so keep this casing when editing.
        fields(0) = New TTXFieldMapping("ProductID", "ProductID")
        fields(1) = New TTXFieldMapping("AgencyID", "AgencyID")
        fields(2) = New TTXFieldMapping("AgencyName", "AgencyName")
        fields(3) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        fields(4) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        fields(5) = New TTXFieldMapping("ManufacturerName", "ManufacturerName")
        fields(6) = New TTXFieldMapping("Brand", "Brand")
        fields(7) = New TTXFieldMapping("BrandType", "BrandType")
        fields(8) = New TTXFieldMapping("SubClassUseCode", "SubClassUseCode")
        fields(9) = New TTXFieldMapping("SubClassUseType", "SubClassUseType")
        fields(10) = New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription")
        fields(11) = New TTXFieldMapping("SubClassTypeDescription", "SubClassTypeDescription")
        fields(12) = New TTXFieldMapping("TransactionDate", "TransactionDate")
        fields(13) = New TTXFieldMapping("UnitsConsigned", "UnitsConsigned")
        fields(14) = New TTXFieldMapping("UnitsIssued", "UnitsIssued")
        fields(15) = New TTXFieldMapping("UnitsLoaned", "UnitsLoaned")
        TTXFieldMappings = fields

    End Sub
End Class
