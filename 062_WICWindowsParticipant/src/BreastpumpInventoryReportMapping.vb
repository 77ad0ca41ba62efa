' Maps the same sixteen inventory list item fields as the breastfeeding inventory mapping, but
' onto the BreastpumpInventory_ttx table. It fills a fixed array that becomes TTXFieldMappings.
Imports WIC.Reporting

Public Class BreastpumpInventoryReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("BreastpumpInventory_ttx", "InventoryReportListItem")

        'Define the schema
        Dim fields(15) As TTXFieldMapping
        ' Slots 0 to 15 are all assigned; a skipped slot would leave Nothing in the array handed
        ' to the base class.
        fields(0) = New TTXFieldMapping("ProductId", "ProductId")
        fields(1) = New TTXFieldMapping("UnitsOrdered", "UnitsOrdered")
        fields(2) = New TTXFieldMapping("UnitsReceived", "UnitsReceived")
        fields(3) = New TTXFieldMapping("PendingReceipt", "PendingReceipt")
        fields(4) = New TTXFieldMapping("UnitsConsigned", "UnitsConsigned")
        fields(5) = New TTXFieldMapping("UnitsOnHand", "UnitsOnHand")
        fields(6) = New TTXFieldMapping("SubClass", "SubClass")
        fields(7) = New TTXFieldMapping("ManufacturerName", "ManufacturerName")
        fields(8) = New TTXFieldMapping("Brand", "Brand")
        fields(9) = New TTXFieldMapping("BrandType", "BrandType")
        fields(10) = New TTXFieldMapping("SubClassUseCode", "SubClassUseCode")
        fields(11) = New TTXFieldMapping("SubClassUseType", "SubClassUseType")
        fields(12) = New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription")
        fields(13) = New TTXFieldMapping("SubClassTypeDescription", "SubClassTypeDescription")
        ' Unlike the breastfeeding mapping, slot 14 pairs DateReceived with ReceivedDate, so the
        ' two names must be kept apart when either side is renamed.
        fields(14) = New TTXFieldMapping("DateReceived", "ReceivedDate")
        fields(15) = New TTXFieldMapping("Quantity", "Quantity")
        TTXFieldMappings = fields

    End Sub

End Class
