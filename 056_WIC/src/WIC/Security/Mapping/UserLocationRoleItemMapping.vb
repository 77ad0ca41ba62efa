' Describes staffing assignments as read from the V_STAFFINGASSIGNMENTS view: a user ID, a
' location ID with its clinic name, and a role ID with its name. GetMappings builds a fresh list
' on each call.
Namespace WIC.Security.Mapping
Public Class UserLocationRoleItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "V_STAFFINGASSIGNMENTS"
            ' UserId is the only field passed True as the third argument. The location and role
            ' IDs are tagged IgnoreOnInsertOrUpdate with size 9.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserId", "USERID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LocationId", "LOCATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 9, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            ' ClinicName omits the size argument, while RoleName passes 50.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", "CLINICNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RoleId", "ROLEID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 9, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertOrUpdate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RoleName", "ROLENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
        End With
        Return mappings
    End Function
End Class
End Namespace
