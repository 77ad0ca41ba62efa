' Maps FOODPRESCRIPTIONTYPEITEM, the food items and quantities listed under a food prescription
' type. FoodPrescriptionTypeId and FoodItemId are both flagged True and tagged FieldTypeEnum.Data.
' No generator is attached, so neither value is produced by this mapping.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPrescriptionTypeItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "FOODPRESCRIPTIONTYPEITEM"
                .Add(New FieldMapping("FoodPrescriptionTypeId", "FOODPRESCRIPTIONTYPEID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("FoodItemId", "FOODITEMID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                ' Quantity is a Decimal property with a DataType.Int column, the same pairing as
                ' SuggestedQuantity and ItemQuantity in the other mappings.
                .Add(New FieldMapping("Quantity", "QUANTITY", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
