' Maps the FoodInstrumentItem source onto the FoodInstrumentItems_TTX report table.
Imports WIC.Reporting

Public Class FoodInstrumentItemMapping
    Inherits TTXTableMapping
    Public Sub New()
        MyBase.New("FoodInstrumentItems_TTX", "FoodInstrumentItem")
        ' The only pair with differing names links FoodInstrumentItemId to FoodInstrumentId.
        TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("FoodInstrumentSetId", "FoodInstrumentSetId"), New TTXFieldMapping("Description", "Description"), New TTXFieldMapping("ItemQuantity", "ItemQuantity"), New TTXFieldMapping("SerialNo", "SerialNo"), New TTXFieldMapping("FoodInstrumentItemId", "FoodInstrumentId")}
    End Sub

End Class
