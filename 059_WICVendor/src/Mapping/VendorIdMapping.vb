' Maps the VENDOR table to a single property, VendorId, which is a six-character string and is
' flagged True.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class VendorIdMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "VENDOR"

                .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))

            End With


            Return m
        End Function

    End Class
End Namespace
