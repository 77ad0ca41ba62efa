' Maps the V_FOOD_INSTRUMENT_ITEMS view to the five fields that list the items on a food
' instrument. GetMappings builds and returns a new FieldMappings on each call, and no field is
' marked as a key.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

Public Class FIDetailListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings

            .TableName = "V_FOOD_INSTRUMENT_ITEMS"

            ' SerialNo and Description use the shorter positional form, giving the key flag,
            ' external type and length but no .NET type name.
            .Add(New FieldMapping("SerialNo", "SerialNo", False, DataType.CHAR, length:=8))
            ' The id and quantity columns are Decimal with fieldType Number, not Int32 as the same
            ' ids are in EBTFoodSetMapping.
            .Add(New FieldMapping("FoodInstrumentId", "FoodInstrumentId", IsPrimaryKey:=False,
                                  DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))
            .Add(New FieldMapping("ItemQuantity", "ItemQuantity", IsPrimaryKey:=False,
                                  DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))
            .Add(New FieldMapping("FoodItemId", "FoodItemId", IsPrimaryKey:=False,
                                  DataType:="Decimal", ExternalDataType:=DataType.UINTEGER, fieldType:=FieldMapping.FieldTypeEnum.Number))
            .Add(New FieldMapping("Description", "Description", False, DataType.CHAR, length:=60))

        End With

        Return mappings

    End Function

End Class
End Namespace
