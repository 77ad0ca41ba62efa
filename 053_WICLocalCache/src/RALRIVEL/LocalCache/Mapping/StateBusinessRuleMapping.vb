Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Global.RALRIVEL.LocalCache.Mapping

''' <summary>
''' Maps the state's business rules (STATEBUSINESSRULES), one row per rule, keyed by CategoryId.
''' </summary>
Public Class StateBusinessRuleMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings

        With m
            .TableName = "STATEBUSINESSRULES"

            .Add(New FieldMapping("CategoryId", "CATEGORYID", True, , DataType.String, 50))
            .Add(New FieldMapping("Value", "VALUE", , , DataType.String, 255))
            .Add(New FieldMapping("Description", "DESCRIPTION", , , DataType.String, 255))
        End With

        Return m
    End Function

End Class

End Namespace
