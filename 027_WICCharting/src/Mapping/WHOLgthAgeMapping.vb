' Builds the column list for the WHOLgthAge table: Gender on Sex, AgeMonths on Agemos, the L, S
' and M columns, and nine percentile columns. It has the same entries as WHOWtAgeMapping and
' differs only in table name; each call of GetMappings returns a new list.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class WHOLgthAgeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "WHOLgthAge"

                '   Property -> Fields
                .Add(New FieldMapping("Gender", "Sex", False, "Int32", CType(7, DataType)))
                .Add(New FieldMapping("AgeMonths", "Agemos", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("L", "L", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("S", "S", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("M", "M", False, "Double", CType(7, DataType)))
                ' The percentile set runs from 2 to 98 and has no 85, unlike
                ' WHOWeightLengthMapping; Percentile2, for instance, reads column C2.
                .Add(New FieldMapping("Percentile2", "C2", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile5", "C5", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile10", "C10", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile25", "C25", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile50", "C50", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile75", "C75", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile90", "C90", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("Percentile95", "C95", False, "Double", CType(7, DataType)))
                ' Percentile98 reading C98 closes the list, giving nine percentile entries in all.
                .Add(New FieldMapping("Percentile98", "C98", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function


    End Class
End Namespace
