' Builds the field-to-column map for the USERLOCATIONROLE table, which links a location id, a role
' id and a user id and also holds four audit columns. GetMappings builds a new FieldMappings on
' every call, so a caller that changes the result does not affect what other callers get.
Option Strict Off

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Security.Mapping

    Public Class UserLocationRoleMapping
        Inherits MappingBase

        Public Overloads Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As FieldMappings

            mappings = New FieldMappings

            With mappings
                .TableName = "USERLOCATIONROLE"
                ' LocationId and RoleId are Int32 in code but SmallInt in the column descriptor,
                ' and both are tagged ImplicitKey instead of being plain columns.
                .Add(New FieldMapping("LocationId", "LOCATIONID", True, "Int32", DataType.SmallInt, 9, DataAccess.FieldMapping.FieldTypeEnum.ImplicitKey))
                .Add(New FieldMapping("RoleId", "ROLEID", True, "Int32", DataType.SmallInt, 9, DataAccess.FieldMapping.FieldTypeEnum.ImplicitKey))
                .Add(New FieldMapping("UserId", "USERID", True, "String", DataType.VarChar))
                ' Each of the four audit columns carries its own field type (CreateUser,
                ' CreateDate, ModifyUser, ModifyDate), and both DateTime columns pass zero as
                ' their size.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
