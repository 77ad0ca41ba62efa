' Maps a per-area enrollee count row from V_ENROLLEES, holding a state code, county, legal
' municipality and a Count. GetMappings returns a new FieldMappings each call. Every entry passes
' False as its third argument, and no audit columns or sort are set.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class EnrolleesListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "V_ENROLLEES"

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateCode", "STATECD", False, "String", DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("County", "COUNTY", False, "String", DataType.String, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LegalMunicipality", "LEGALMUNICIPALITY", False, "String", DataType.String, 30))
                ' Count is the only entry given a field type, KeyField, while its third argument
                ' stays False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Count", "COUNT", False, "Int32", DataType.Integer, 0, FieldMapping.FieldTypeEnum.KeyField))

            End With
            Return mappings
        End Function
    End Class
End Namespace
