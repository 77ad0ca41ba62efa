' Maps entries of the PasswordDictionary table, an ID and a String word of size 16. GetMappings
' builds a fresh field list on each call.
Namespace WIC.Security.Mapping
Public Class PasswordDictionaryWordMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "PasswordDictionary"
            ' The ID carries the AutoAssignOnInsert tag and no value generator, unlike the
            ' mappings that call GetNextValue.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PasswordDictionaryID", "PasswordDictionaryID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.AutoAssignOnInsert))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DictionaryWord", "DictionaryWord", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 16))
        End With

        Return mappings
    End Function
End Class
End Namespace
