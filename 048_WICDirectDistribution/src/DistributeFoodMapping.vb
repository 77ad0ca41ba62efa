' Describes how rows of the brand food item view V_DIRECTDIST_BRAND_FOOD_ITEMS are read.
' GetMappings is the only member, and it returns a set of seven field mappings, each pairing a
' field name with an upper-case view column of the same spelling.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Public Class DistributeFoodMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        ' A new FieldMappings is built on every call and nothing is cached, so a caller that edits
        ' the returned set does not affect later callers.
        Dim FixedMapping As New FieldMappings
        Dim orderBy As New OrderbyClause
        With FixedMapping
            .TableName = "V_DIRECTDIST_BRAND_FOOD_ITEMS"
            'Brand Name and Food Item
            .Add(New FieldMapping("BrandFoodItem", "BRANDFOODITEM", False, GetType(String).Name, DataType.String, 8))
            'Base Food Category
            .Add(New FieldMapping("BaseFoodCategoryID", "BASEFOODCATEGORYID", False, GetType(String).Name, DataType.String, 1))
            'Units
            .Add(New FieldMapping("Units", "UNITS", False, GetType(Int16).Name, DataType.Datetime, 3))
            'Unit Price
            .Add(New FieldMapping("UnitPrice", "UNITPRICE", False, GetType(Decimal).Name, DataType.Datetime, 5))
            'Total Price
            .Add(New FieldMapping("TotalPrice", "TOTALPRICE", False, GetType(Decimal).Name, DataType.Datetime, 5))
            'Inventory ID
            .Add(New FieldMapping("InventoryID", "INVENTORYID", False, GetType(Int32).Name, DataType.Datetime, 9))
            'Inventory Location ID
            .Add(New FieldMapping("InventoryLocationID", "INVENTORYLOCATIONID", False, GetType(Int32).Name, DataType.Datetime, 9))
        End With
        Return FixedMapping
    End Function
End Class
