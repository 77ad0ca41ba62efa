' Maps StateWicId, the first and last use dates and FICount of
' VOCDocumentFoodInstrumentSubReport_ttx to same-named members of FoodInstrumentPrintListItem;
' VOCDocumentReportDefinition feeds it the print list passed to its constructor for the
' VOCDocFoodInst subreport.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class FoodInstrumentSubReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VOCDocumentFoodInstrumentSubReport_ttx", "FoodInstrumentPrintListItem")
        TTXFieldMappings = New TTXFieldMapping() _
                                    {New TTXFieldMapping("StateWicId", "StateWicId"), _
                                     New TTXFieldMapping("FirstUseDate", "FirstUseDate"), _
                                     New TTXFieldMapping("LastUseDate", "LastUseDate"), _
                                     New TTXFieldMapping("FICount", "FICount")}
    End Sub

End Class
