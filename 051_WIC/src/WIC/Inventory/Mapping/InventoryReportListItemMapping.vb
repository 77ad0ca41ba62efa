' Builds the field map that binds inventory report list items to the V_INVENTORY_DETAIL view, with
' one FieldMapping per property giving its column name, type name, data type and size. The shared
' GetMappings creates a new FieldMappings on every call, so callers never share one instance.
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
Public Class InventoryReportListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mapping As New FieldMappings
        With mapping
            .TableName = "V_INVENTORY_DETAIL"

            ' ProductId is the only entry tagged FK, and no entry here passes True as the third
            ' argument, so this map flags no key column of its own.
            .Add(New FieldMapping("ProductId", "ProductId", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
            .Add(New FieldMapping("UnitsOrdered", "UnitsOrdered", False, "Int32", DataType.i_, 0))
            .Add(New FieldMapping("UnitsReceived", "UnitsReceived", False, "Int32", DataType.i_, 0))
            .Add(New FieldMapping("PendingReceipt", "PendingReceipt", False, "Int32", DataType.i_, 0))
            .Add(New FieldMapping("UnitsConsigned", "UnitsConsigned", False, "Int32", DataType.i_, 0))
            .Add(New FieldMapping("UnitsOnHand", "UnitsOnHand", False, "Int32", DataType.i_, 0))
            .Add(New FieldMapping("SubClass", "SubClass", False, "String", DataType.s, 2))
            .Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.s, 30))
            .Add(New FieldMapping("Brand", "Brand", False, "String", DataType.s, 30))
            .Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.s, 30))
            ' SubClassUseCode and SubClassUseType are sized 1 here, while the breast pump detail
            ' map binds the same property names to differently named columns sized 135.
            .Add(New FieldMapping("SubClassUseCode", "SubClassUseCode", False, "String", DataType.s, 1))
            .Add(New FieldMapping("SubClassUseType", "SubClassUseType", False, "String", DataType.s, 1))
            .Add(New FieldMapping("SubClassUseDescription", "SubClassUseDescription", False, "String", DataType.s, 135))
            .Add(New FieldMapping("SubClassTypeDescription", "SubClassTypeDescription", False, "String", DataType.s, 135))

        End With

        Return mapping
    End Function
End Class
End Namespace
