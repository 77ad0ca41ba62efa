' Describes how the grocery list detail view V_DIRECTDIST_GROCERY_LIST_DETAIL is read. It maps
' three preformatted text lines and the distribution item ID.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Public Class GroceryListDetailMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim FixedMapping As New FieldMappings
        Dim orderBy As New OrderbyClause
        With FixedMapping
            .TableName = "V_DIRECTDIST_GROCERY_LIST_DETAIL"
            'Grocery Summary Detail
            .Add(New FieldMapping("GrocerySummaryDetail", "GROCERYSUMMARYDETAIL", False, GetType(String).Name, DataType.String, 75))
            'Distribution Item Detail
            .Add(New FieldMapping("DistributionItemDetail", "DISTRIBUTIONITEMDETAIL", False, GetType(String).Name, DataType.String, 130))
            'Brand Food Item Detail
            .Add(New FieldMapping("BrandFoodItemDetail", "BRANDFOODITEMDETAIL", False, GetType(String).Name, DataType.String, 90))
            'Distribution Item ID
            .Add(New FieldMapping("DistributionItemID", "DISTRIBUTIONITEMID", False, GetType(Int32).Name, DataType.Int32, 0, FieldMapping.FieldTypeEnum.NormalField))
        End With
        Return FixedMapping
    End Function
End Class
