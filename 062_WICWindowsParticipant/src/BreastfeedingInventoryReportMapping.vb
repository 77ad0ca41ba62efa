' Maps the sixteen fields of an inventory list item onto the BreastFeedingItemInventory_ttx report
' table. It fills a fixed array in the constructor and hands it to TTXFieldMappings, and every
' entry uses the same name on both sides.
Imports WIC.Reporting

Public Class BreastfeedingInventoryReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("BreastFeedingItemInventory_ttx", "InventoryReportListItem")

        'Define the schema
        Dim fields(15) As TTXFieldMapping
        ' The bound of 15 gives sixteen slots, 0 to 15, all filled below. A new field needs the
        ' bound raised, or its assignment throws an IndexOutOfRangeException.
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
        fields(14) = New TTXFieldMapping("ReceivedDate", "ReceivedDate")
        fields(15) = New TTXFieldMapping("Quantity", "Quantity")
        TTXFieldMappings = fields

    End Sub

End Class
