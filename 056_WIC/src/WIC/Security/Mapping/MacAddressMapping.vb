' Maps MAC address records, an integer MacAddressId and a String Address of size 17, onto the
' MacAddress table. GetMappings builds the list on its first call and returns the instance cached
' in the Shared Mappings field from then on.
Namespace WIC.Security.Mapping
Public Class MacAddressMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            Dim built As New DRALENIA.BPDS.DataAccess.FieldMappings

            With built
                .TableName = "MacAddress"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MacAddressId", "MacAddressID", True, "Integer", DRALENIA.BPDS.DataAccess.DataType.Int32, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address", "Address", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 17))
            End With
            Mappings = built
        End If

        Return Mappings
    End Function

End Class
End Namespace
