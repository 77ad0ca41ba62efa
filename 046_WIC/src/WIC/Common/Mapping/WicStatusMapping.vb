' Maps WIC status codes onto WICSTATUS as a one-character key and a 20-character description, with
' no audit columns.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class WicStatusMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "WICSTATUS"
                ' The property WicStatusCode reads the WICSTATUS column, which shares its name
                ' with the table.
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", True, GetType(System.String).Name, DataType.Char, 1))
                .Add(New FieldMapping("Description", "Description", False, GetType(System.String).Name, DataType.Char, 20))
            End With

            Return mappings
        End Function

    End Class
End Namespace
