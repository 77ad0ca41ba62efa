' Builds the property-to-column list for the BMI table: two key columns whose names differ from
' their properties, three columns named L, S and M, and ten percentile columns. Every entry uses
' the same type cast and the same False third argument, and GetMappings returns a new list on each
' call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class BmiAgeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "BMI"

                '   Property -> Fields
                .Add(New FieldMapping("Gender", "Sex", False, "Int32", CType(7, DataType)))
                ' Gender is paired with column Sex just above, and AgeMonths here with Agemos;
                ' outside the percentiles, these are the only entries whose names differ.
                .Add(New FieldMapping("AgeMonths", "Agemos", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("L", "L", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("S", "S", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("M", "M", False, "Double", CType(7, DataType)))

                ' Percentiles take a C prefix in the table: Percentile85, for example, is read
                ' from column C85.
                .Add(New FieldMapping("Percentile3", "C3", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile5", "C5", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile10", "C10", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile25", "C25", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile50", "C50", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile75", "C75", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile85", "C85", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile90", "C90", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile95", "C95", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile97", "C97", False, "Double", CType(7, DataType)))

            End With

            Return resp
        End Function


    End Class
End Namespace
