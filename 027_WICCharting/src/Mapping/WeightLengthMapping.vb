' Builds the column list for V_WEIGHTLENGTH, keyed by Type, LengthInches and GridIndex, with each
' column named exactly like its property. It holds ten percentile entries, 3 through 97 including
' 85, the same set LengthWeightAgeMapping uses against age rather than length.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class WeightLengthMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "V_WEIGHTLENGTH"

                '   Property -> Fields
                .Add(New FieldMapping("Type", "Type", False, "Int32", CType(7, DataType)))
                ' LengthInches is the only Double key; Type and GridIndex are Int32.
                .Add(New FieldMapping("LengthInches", "LengthInches", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("GridIndex", "GridIndex", False, "Int32", CType(7, DataType)))
                ' Thirteen entries in all, three keys and ten percentiles, the same count as
                ' WHOWeightLengthMapping but with 3 and 97 in place of 2 and 98.
                .Add(New FieldMapping("Percentile3", "Percentile3", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile5", "Percentile5", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile10", "Percentile10", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile25", "Percentile25", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile50", "Percentile50", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile75", "Percentile75", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile85", "Percentile85", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile90", "Percentile90", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile95", "Percentile95", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile97", "Percentile97", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function


    End Class
End Namespace
