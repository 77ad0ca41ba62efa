' Builds the column list for V_WHOWEIGHTLENGTH, keyed by Type, LengthInches and GridIndex rather
' than by age, with every column named exactly like its property. Its layout matches
' WeightLengthMapping except that the percentile set runs 2 to 98 instead of 3 to 97.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class WHOWeightLengthMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "V_WHOWEIGHTLENGTH"

                '   Property -> Fields
                .Add(New FieldMapping("Type", "Type", False, "Int32", CType(7, DataType)))
                ' LengthInches is Double, while GridIndex below is Int32.
                .Add(New FieldMapping("LengthInches", "LengthInches", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("GridIndex", "GridIndex", False, "Int32", CType(7, DataType)))
                ' Percentiles here use plain property names as columns, not the C prefix of
                ' WHOWtAgeMapping.
                .Add(New FieldMapping("Percentile2", "Percentile2", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile5", "Percentile5", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile10", "Percentile10", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile25", "Percentile25", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile50", "Percentile50", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile75", "Percentile75", False, "Double", CType(7, DataType)))
                ' This list keeps Percentile85, which WHOLgthAgeMapping and WHOWtAgeMapping lack,
                ' so it has ten percentile entries.
                .Add(New FieldMapping("Percentile85", "Percentile85", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile90", "Percentile90", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile95", "Percentile95", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile98", "Percentile98", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function


    End Class
End Namespace
