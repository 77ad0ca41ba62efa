' Caches a field list for the UserLocationRole table that sets only the table name and adds no
' field mappings. GetMappings builds it once and returns the shared instance afterwards.
Namespace WIC.Security.Mapping

Public Class StaffMemberListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            Dim built As New DRALENIA.BPDS.DataAccess.FieldMappings

            With built
                .TableName = "UserLocationRole"
            End With
            Mappings = built
        End If

        Return Mappings
    End Function

End Class

End Namespace
