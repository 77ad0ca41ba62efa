' Describes how the grocery list receipt view V_DIRECTDIST_GROCERY_LIST_RECEIPT is read. It maps
' five text blocks, from participant information down to a total line, which the receipt report
' lays out by name.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Public Class GroceryListReceiptMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim FixedMapping As New FieldMappings
        Dim orderBy As New OrderbyClause
        With FixedMapping
            .TableName = "V_DIRECTDIST_GROCERY_LIST_RECEIPT"
            'Particiant Info
            .Add(New FieldMapping("ParticipantInfo", "PARTICIPANTINFO", False, GetType(String).Name, DataType.String, 1000))
            'Grocery Summary Detail
            .Add(New FieldMapping("GrocerySummaryDetail", "GROCERYSUMMARYDETAIL", False, GetType(String).Name, DataType.String, 1000))
            'Distribution Item Detail
            .Add(New FieldMapping("DistributionItemDetail", "DISTRIBUTIONITEMDETAIL", False, GetType(String).Name, DataType.String, 1000))
            'Brand Food Item Detail
            .Add(New FieldMapping("BrandFoodItemDetail", "BRANDFOODITEMDETAIL", False, GetType(String).Name, DataType.String, 1000))
            'Total Line
            .Add(New FieldMapping("TotalLine", "TOTALLINE", False, GetType(String).Name, DataType.String, 1000))

        End With
        Return FixedMapping
    End Function
End Class
