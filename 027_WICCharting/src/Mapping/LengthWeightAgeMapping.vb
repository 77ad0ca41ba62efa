' Builds the column list for V_LENGTHWEIGHTAGE, one entry for each of the 13 LengthWeightAge
' properties, with every column named exactly like its property. LengthWeightAge.InitObject
' assigns this list and then passes it to FieldValues.Load, so an entry added here without a
' matching property, or a property renamed without changing its string here, leaves the two out of
' step.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class LengthWeightAgeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "V_LENGTHWEIGHTAGE"

                '   Property -> Fields
                .Add(New FieldMapping("Type", "Type", False, "Int32", CType(7, DataType)))
                ' AgeMonths is mapped as Double here, whereas PrematureLengthWeightAgeMapping maps
                ' its AgeMonths as Int32.
                .Add(New FieldMapping("AgeMonths", "AgeMonths", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("WeeksGestation", "WeeksGestation", False, "Int32", CType(7, DataType)))

                ' Ten percentile entries, 3 through 97 including 85, the same set as
                ' WeightLengthMapping.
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
