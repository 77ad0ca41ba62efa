' Builds the column list for the HtAge table, pairing each of the five HtAge properties with one
' column; Gender reads Sex, AgeMonths reads Agemos, and the rest keep their names.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class HtAgeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "HtAge"

                '   Property -> Fields
                .Add(New FieldMapping("Gender", "Sex", False, "Int32", CType(7, DataType)))
                ' Typed as Double to match the Double AgeMonths property, while Gender is Int32.
                .Add(New FieldMapping("AgeMonths", "Agemos", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("L", "L", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("S", "S", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("M", "M", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function


    End Class
End Namespace
