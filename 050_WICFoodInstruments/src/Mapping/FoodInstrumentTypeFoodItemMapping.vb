' Maps rows of the V_FOODINSTRUMENTTYPE_FOODITEMS view, which pair a food instrument type with
' distribution items, quantities and a WIC status, and sets a sort order on the mapping. No key,
' generator or audit columns are defined.
Imports DRALENIA

Namespace Mapping
Public Class FoodInstrumentTypeFoodItemMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings
        Dim orderByClause As New BPDS.DataAccess.OrderbyClause

        With mappings
            .TableName = "V_FOODINSTRUMENTTYPE_FOODITEMS"
            ' The property name FoodinstrumenType is used as written and has to match the object's
            ' property.
            .Add(New BPDS.DataAccess.FieldMapping("FoodinstrumenType", "FOODINSTRUMENTTYPE", False, "String", BPDS.DataAccess.DataType.VarChar, 5))
            .Add(New BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", False, "Decimal", BPDS.DataAccess.DataType.int, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
            .Add(New BPDS.DataAccess.FieldMapping("Quantity", "QUANTITY", False, "Decimal", BPDS.DataAccess.DataType.int, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
            .Add(New BPDS.DataAccess.FieldMapping("WICStatus", "WICSTATUS", False, "String", BPDS.DataAccess.DataType.VarChar, 1))

            ' The type is cast to INT so it sorts as a number: "10" follows "9", whereas a text
            ' sort would put it before "2"; a non-numeric type makes the cast fail.
            orderByClause.Add("CAST(FoodInstrumentType AS INT)", BPDS.DataAccess.SortDirection.Ascending)
            ' Rows with the same type are then ordered by WIC status, then by distribution item.
            orderByClause.Add("WICSTATUS", BPDS.DataAccess.SortDirection.Ascending)
            orderByClause.Add("DistributionItemId", BPDS.DataAccess.SortDirection.Ascending)

            .OrderBy = orderByClause
        End With

        Return mappings
    End Function

End Class
End Namespace
