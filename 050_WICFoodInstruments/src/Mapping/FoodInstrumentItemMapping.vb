' Describes how a food instrument item object maps onto the FOODINSTRUMENTITEM table. GetMappings
' builds a fresh FieldMappings on each call, names the table, and pairs each property with its
' column, key flag, CLR type name, database type, size and field kind.
Imports DRALENIA.BPDS.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.FoodInstruments.Components
Imports DRALENIA.BPDS

Namespace Mapping
Public Class FoodInstrumentItemMapping
    Inherits MappingBase

#Region " Map "

    Public Shared Function GetMappings() As FieldMappings
        Dim fiMaps As New FieldMappings
        With fiMaps
            .TableName = "FOODINSTRUMENTITEM"

            ' FoodInstrumentId and DistributionItemId both carry the key flag, so a row is
            ' identified by the pair. Int32 properties here are held in decimal columns.
            .Add(New FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("FoodItemId", "FOODITEMID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))

            'Audit
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditWriteUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditWriteDate))
        End With
        ' A new collection is returned on every call, so changes a caller makes to it do not carry
        ' into later calls.
        Return fiMaps
    End Function

#End Region

End Class
End Namespace
