' Maps the items attached to a food instrument type onto FOODINSTRUMENTTYPEITEM, with a quantity
' and the four audit columns. No value generator is set, so both key values come from the object
' being saved.
Imports DRALENIA

Namespace Mapping
Public Class FoodInstrumentTypeItemMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "FOODINSTRUMENTTYPEITEM"
            ' This entry and DistributionItemId both pass True, so a row is identified by the pair
            ' of type code and distribution item.
            .Add(New BPDS.DataAccess.FieldMapping("FoodInstrumentTypeCode", "FOODINSTRUMENTTYPE", True, "String", BPDS.DataAccess.DataType.VarChar, 5))
            .Add(New BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", BPDS.DataAccess.DataType.int, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
            ' Quantity is Decimal on the object but int in the table, so only whole numbers fit
            ' the column.
            .Add(New BPDS.DataAccess.FieldMapping("Quantity", "QUANTITY", False, "Decimal", BPDS.DataAccess.DataType.int, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
            ' The audit columns are marked by FieldTypeEnum role rather than by a value generator.
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))
        End With

        Return mappings
    End Function

End Class
End Namespace
