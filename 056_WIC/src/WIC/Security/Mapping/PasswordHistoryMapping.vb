' Maps rows of the PasswordHistory table, pairing a user ID with a stored password value and the
' user and date of its creation. GetMappings returns a new list on every call, and nothing is
' cached.
Namespace WIC.Security.Mapping
Public Class PasswordHistoryMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "PasswordHistory"
            ' The history ID carries the AutoAssignOnInsert tag and size 0 rather than a
            ' GetNextValue generator.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PasswordHistoryId", "PasswordHistoryID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.AutoAssignOnInsert))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserID", "UserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Password", "Password", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            ' Only the create fields are mapped, tagged with the IgnoreOnUpdate variants. There is
            ' no modify user or date pair here, unlike the Role, PERMISSION and ROLEPERMISSION
            ' mappings.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
        End With

        Return mappings
    End Function
End Class
End Namespace
