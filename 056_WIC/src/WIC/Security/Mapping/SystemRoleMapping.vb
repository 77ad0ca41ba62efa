' Gives a cached description of the ROLE table with just RoleId and RoleName. It is built on the
' first GetMappings call and shared on every later call.
Namespace WIC.Security.Mapping
Public Class SystemRoleMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            Dim built As New DRALENIA.BPDS.DataAccess.FieldMappings

            With built
                .TableName = "ROLE"
                ' Unlike RoleMapping, RoleId here passes False as the third argument and has no
                ' value generator.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RoleId", "RoleID", False, "Integer", DRALENIA.BPDS.DataAccess.DataType.Int32, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Name", "RoleName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            End With
            Mappings = built
        End If

        Return Mappings
    End Function
End Class
End Namespace
