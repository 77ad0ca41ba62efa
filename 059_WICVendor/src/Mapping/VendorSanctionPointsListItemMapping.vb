' Maps the vendor sanction points report onto a four-field list item, and builds a fresh
' FieldMappings on each GetMappings call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorSanctionPointsListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                ' Unlike the plain view and table names in the other mappings, TableName here
                ' holds a bracketed, dbo-qualified name, with its schema and quoting written into
                ' the string.
                .TableName = "[dbo].[uspReportVendorSanctionPoints]"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("VendorName", "TRADENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 135))
                .Add(New FieldMapping("SanctionPoints", "SANCTIONPOINTS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
