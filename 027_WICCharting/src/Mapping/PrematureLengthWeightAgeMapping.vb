' Builds the column list for the PrematureLengthWeightAge table: three Int32 key columns and three
' Double value columns, each named like its property.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class PrematureLengthWeightAgeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "PrematureLengthWeightAge"

                '   Property -> Fields
                .Add(New FieldMapping("Type", "Type", False, "Int32", CType(7, DataType)))
                ' Unlike in LengthWeightAgeMapping, AgeMonths is declared as Int32 here.
                .Add(New FieldMapping("AgeMonths", "AgeMonths", False, "Int32", CType(7, DataType)))
                .Add(New FieldMapping("WeeksGestation", "WeeksGestation", False, "Int32", CType(7, DataType)))

                ' Each value row has Mean, StdDevPlus2 and StdDevMinus2 instead of percentile
                ' columns.
                .Add(New FieldMapping("Mean", "Mean", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("StdDevPlus2", "StdDevPlus2", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("StdDevMinus2", "StdDevMinus2", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function


    End Class
End Namespace
