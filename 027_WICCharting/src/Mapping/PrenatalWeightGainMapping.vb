' Builds the column list for the PrenatalWeightGain table, keyed by Type and WeeksGestation with
' no age column, and carrying three Double values per row.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class PrenatalWeightGainMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "PrenatalWeightGain"

                '   Property -> Fields
                .Add(New FieldMapping("Type", "Type", False, "Int32", CType(7, DataType)))
                .Add(New FieldMapping("WeeksGestation", "WeeksGestation", False, "Int32", CType(7, DataType)))

                ' High, Avg and Low are the only Double entries; the two key entries are Int32.
                .Add(New FieldMapping("High", "High", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Avg", "Avg", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Low", "Low", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function


    End Class
End Namespace
