' Maps the consigned inventory quantity record to the INVENTORYCONSIGNED table, building a new
' FieldMappings on each GetMappings call. InventoryId and InventoryLocationId are the two entries
' with True as their third argument, both tagged Static, and neither has a value generator.
' Quantity is the only untagged field, followed by the usual creator, system and user audit
' fields.
Imports WIC.Inventory.Business

Namespace WIC.Inventory.Mapping
Public Class InventoryConsignedMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fieldMappings
            '#### Insert/Update custom field mappings and overrides below this line  ###
            .TableName = "INVENTORYCONSIGNED"
            ' InventoryConsignedTransMapping maps these same two properties with False as the
            ' third argument, so the flag differs between the two tables even though both tag them
            ' Static.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryId", "INVENTORYID", True, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InventoryLocationId", "INVENTORYLOCATIONID", True, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Quantity", "QUANTITY", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Creator) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.SystemFieldOnly) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UserFieldOnly) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None) )

            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
