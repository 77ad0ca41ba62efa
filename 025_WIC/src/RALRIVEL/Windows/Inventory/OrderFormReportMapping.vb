' Maps order item report list items onto the OrderForm_TTX table with eleven pairs set in the
' constructor. OrderFormReportDefinition creates one of these for every order form report.
Imports RALRIVEL.Reporting

Namespace WIC.Windows.Inventory
    Public Class OrderFormReportMapping
        Inherits TTXTableMapping

#Region " Constructors "

        ''' <summary>
        ''' Create mapping to Order form report.
        ''' </summary>
        Public Sub New()
            ' The second string is the singular of OrderItemReportListItems, the data type the
            ' definition attaches.
            MyBase.New("OrderForm_TTX", "OrderItemReportListItem")

            ' Every pair repeats the same name, including SubClassTypeDescription. The consigned
            ' and pending receipts mappings instead link that name to SubClassUseTypeDescription.
            TTXFieldMappings = New TTXFieldMapping() { _
                                                    New TTXFieldMapping("ManufacturerName", "ManufacturerName"), _
                                                    New TTXFieldMapping("Brand", "Brand"), _
                                                    New TTXFieldMapping("BrandType", "BrandType"), _
                                                    New TTXFieldMapping("SubClassUseCode", "SubClassUseCode"), _
                                                    New TTXFieldMapping("SubClassUseType", "SubClassUseType"), _
                                                    New TTXFieldMapping("OrderNumber", "OrderNumber"), _
                                                    New TTXFieldMapping("OrderPackagingQty", "OrderPackagingQty"), _
                                                    New TTXFieldMapping("LineItemQtyOrdered", "LineItemQtyOrdered"), _
                                                    New TTXFieldMapping("EstimatedCostEach", "EstimatedCostEach"), _
                                                    New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription"), _
                                                    New TTXFieldMapping("SubClassTypeDescription", "SubClassTypeDescription") _
                                                  }

        End Sub

#End Region

    End Class
End Namespace
