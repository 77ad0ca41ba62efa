' Builds the field list for the BreastPumpPendingReceipts_TTX table by appending twelve pairs to a
' List. The list is then converted into the array that TTXFieldMappings holds.
' BreastPumpPendingReceiptsReportDefinition creates one of these for each report it builds.
Imports RALRIVEL.Reporting

Namespace WIC.Windows.Inventory
    Public Class BreastPumpPendingReceiptsReportMapping
        Inherits TTXTableMapping

#Region " Constructors "

        ''' <summary>
        ''' Create mapping to "rptBreastpumpPendingReceipts.rpt" report.
        ''' </summary>
        Public Sub New()
            MyBase.New("BreastPumpPendingReceipts_TTX", "BreastPumpPendingReceiptsListItem")
            Dim mappings As List(Of TTXFieldMapping) = New List(Of TTXFieldMapping)
            mappings.Add(New TTXFieldMapping("ManufacturerName", "ManufacturerName"))
            mappings.Add(New TTXFieldMapping("Brand", "Brand"))
            mappings.Add(New TTXFieldMapping("BrandType", "BrandType"))
            mappings.Add(New TTXFieldMapping("SubClassUseCode", "SubClassUseCode"))
            mappings.Add(New TTXFieldMapping("SubClassUseType", "SubClassUseType"))
            mappings.Add(New TTXFieldMapping("OrderNumber", "OrderNumber"))
            mappings.Add(New TTXFieldMapping("OrderDate", "OrderDate"))
            mappings.Add(New TTXFieldMapping("OrderPackagingQty", "OrderPackagingQty"))
            mappings.Add(New TTXFieldMapping("LineItemQtyOrdered", "LineItemQtyOrdered"))
            mappings.Add(New TTXFieldMapping("SubClassUseDescription", "SubClassUseDescription"))
            ' This is the one pair whose two names differ: SubClassTypeDescription on one side and
            ' SubClassUseTypeDescription on the other.
            mappings.Add(New TTXFieldMapping("SubClassTypeDescription", "SubClassUseTypeDescription"))
            mappings.Add(New TTXFieldMapping("LineItemQtyReceived", "LineItemQtyReceived"))
            ' ToArray copies the list into a new array. The pairs keep the order in which they
            ' were added, and later changes to the list would not reach the array.
            TTXFieldMappings = mappings.ToArray
        End Sub

#End Region

    End Class
End Namespace
