' Maps inventory report list items onto the BreastFeedingItemInventory_ttx table for the
' breastfeeding inventory report definition. The definition creates one of these per report,
' whether it uses the detail or the summary file. The constructor is the only member: it passes
' two fixed strings to the base class and assigns sixteen name pairs to TTXFieldMappings.
Imports RALRIVEL.Reporting

Namespace WIC.Windows.Inventory
    Public Class BreastfeedingInventoryReportMapping
        Inherits TTXTableMapping


#Region " Constructors "

        Public Sub New()
            ' The second string is the singular of InventoryReportListItems, the data type the
            ' definition attaches.
            MyBase.New("BreastFeedingItemInventory_ttx", "InventoryReportListItem")

            ' Each pair repeats one name, so a field renamed on either side needs both strings of
            ' its pair checked. The same sixteen pairs are used for both the detail and the
            ' summary report file.
            TTXFieldMappings = New TTXFieldMapping() { _
                                                    New TTXFieldMapping("ProductId", "ProductId"), _
                                                    New TTXFieldMapping("UnitsOrdered", "UnitsOrdered"), _
                                                    New TTXFieldMapping("UnitsReceived", "UnitsReceived"), _
                                                    New TTXFieldMapping("PendingReceipt", "PendingReceipt"), _
                                                    New TTXFieldMapping("UnitsConsigned", "UnitsConsigned"), _
                                                    New TTXFieldMapping("UnitsOnHand", "UnitsOnHand"), _
                                                    New TTXFieldMapping("SubClass", "SubClass"), _
                                                    New TTXFieldMapping("ManufacturerName", "ManufacturerName"), _
                                                    New TTXFieldMapping("Brand", "Brand"), _
                                                    New TTXFieldMapping("BrandType", "BrandType"), _
                                                    New TTXFieldMapping("SubClassUseCode", "SubClassUseCode"), _
                                                    New TTXFieldMapping("SubClassUseType", "SubClassUseType"), _
                                                    New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription"), _
                                                    New TTXFieldMapping("SubClassTypeDescription", "SubClassTypeDescription"), _
                                                    New TTXFieldMapping("ReceivedDate", "ReceivedDate"), _
                                                     New TTXFieldMapping("Quantity", "Quantity") _
                                                   }


        End Sub


#End Region

    End Class
End Namespace
