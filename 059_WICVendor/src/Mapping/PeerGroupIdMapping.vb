' Maps only the PEERGROUP column of the PEERGROUP table, as PeerGroupCode tagged Where, with no
' value generator; it shares the table, column and property name with the first mapping in
' PeerGroupMapping but carries none of its other fields.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping

    Public Class PeerGroupIdMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "PEERGROUP"
                .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Where))
            End With

            Return mappings
        End Function

    End Class

End Namespace
