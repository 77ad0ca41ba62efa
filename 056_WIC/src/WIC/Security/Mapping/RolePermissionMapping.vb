' Describes rows of the ROLEPERMISSION table, each pairing a PermissionId with a RoleId, along
' with create and modify fields. GetMappings builds a new field list on each call.
Namespace WIC.Security.Mapping

Public Class RolePermissionMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "ROLEPERMISSION"
            ' Both IDs are passed True as the third argument and are the only such fields. They
            ' are also tagged IgnoreOnInsertOrUpdate, and neither has a generator.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PermissionId", "PERMISSIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RoleId", "ROLEID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            ' Create fields carry the IgnoreOnUpdate tags and modify fields the IgnoreOnInsert
            ' tags, with the Timestamp forms on the two date columns, matching Role and
            ' PERMISSION.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsert))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertTimestamp))
        End With

        Return mappings
    End Function
End Class
End Namespace
