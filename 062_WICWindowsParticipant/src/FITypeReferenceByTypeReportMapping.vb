' Maps the food instrument type reference report to its list item. The report has one type and
' count, then up to twelve numbered distribution items, each paired with a quantity.
Imports WIC.Reporting


Public Class FITypeReferenceByTypeReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' Visual Basic runs the base constructor first, so FITypeReference_TTX and
        ' FITypeReferenceReportListItem are set before the array below.
        MyBase.New("FITypeReference_TTX", "FITypeReferenceReportListItem")

        ' The twenty-six pairs consist of FIType and FICount, then twelve item-and-quantity pairs
        ' numbered with two digits from 01 to 12. The short first names expand on the second side,
        ' as DistItem01 becomes DistributionItem01 and DistQty01 becomes DistributionQuantity01. A
        ' thirteenth slot would follow the same pattern as DistItem13 with DistQty13, keeping the
        ' zero-padded width. The quantity pair always follows its item pair.
        TTXFieldMappings = New TTXFieldMapping() _
        {
              New TTXFieldMapping("FIType", "FoodInstrumentType"), _
              New TTXFieldMapping("FICount", "FoodInstrumentCount"), _
              New TTXFieldMapping("DistItem01", "DistributionItem01"), _
              New TTXFieldMapping("DistQty01", "DistributionQuantity01"), _
              New TTXFieldMapping("DistItem02", "DistributionItem02"), _
              New TTXFieldMapping("DistQty02", "DistributionQuantity02"), _
              New TTXFieldMapping("DistItem03", "DistributionItem03"), _
              New TTXFieldMapping("DistQty03", "DistributionQuantity03"), _
              New TTXFieldMapping("DistItem04", "DistributionItem04"), _
              New TTXFieldMapping("DistQty04", "DistributionQuantity04"), _
              New TTXFieldMapping("DistItem05", "DistributionItem05"), _
              New TTXFieldMapping("DistQty05", "DistributionQuantity05"), _
              New TTXFieldMapping("DistItem06", "DistributionItem06"), _
              New TTXFieldMapping("DistQty06", "DistributionQuantity06"), _
              New TTXFieldMapping("DistItem07", "DistributionItem07"), _
              New TTXFieldMapping("DistQty07", "DistributionQuantity07"), _
              New TTXFieldMapping("DistItem08", "DistributionItem08"), _
              New TTXFieldMapping("DistQty08", "DistributionQuantity08"), _
              New TTXFieldMapping("DistItem09", "DistributionItem09"), _
              New TTXFieldMapping("DistQty09", "DistributionQuantity09"), _
              New TTXFieldMapping("DistItem10", "DistributionItem10"), _
              New TTXFieldMapping("DistQty10", "DistributionQuantity10"), _
              New TTXFieldMapping("DistItem11", "DistributionItem11"), _
              New TTXFieldMapping("DistQty11", "DistributionQuantity11"), _
              New TTXFieldMapping("DistItem12", "DistributionItem12"), _
              New TTXFieldMapping("DistQty12", "DistributionQuantity12")}
    End Sub

End Class
