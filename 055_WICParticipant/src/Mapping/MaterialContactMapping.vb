' Maps the MaterialContact table to three fields flagged True plus the four audit columns. Like
' MaterialMapping, and unlike the other mappings in this folder, the class does not inherit
' MappingBase. None of the three True fields has a ValueGenerator, so their values come from the
' object being saved.
Namespace Mapping
''' <summary>
''' This file has no Imports, so every type is written with its full DRALENIA.BPDS.DataAccess name.
''' </summary>
Public Class MaterialContactMapping

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "MaterialContact"
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 8))
            ' MaterialDate is both property and column name, and it is the only Date field in this
            ' folder flagged True.
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("MaterialDate", "MaterialDate", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("MaterialID", "MATERIALID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0))
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New  DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With
        Return mappings
    End Function
End Class
End Namespace
