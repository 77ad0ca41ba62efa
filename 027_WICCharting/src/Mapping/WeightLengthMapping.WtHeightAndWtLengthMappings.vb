' Describes how two growth-reference tables are read, one indexed by height and one by length,
' each row holding a sex code and the L, S and M values. Each GetMappings call builds a new
' FieldMappings, names its table and adds five field mappings in the same order, so every call
' returns its own set.
Option Explicit On 
Option Strict On
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
    Public Class WtHeightMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As New FieldMappings
            With oMappings
                .TableName = "WtHeight"

                .Add(New FieldMapping("Gender", "Sex", False, "Int32", DataType.Double))


                .Add(New FieldMapping("HeightCm", "HeightCm", False, "Double", DataType.Double))
                .Add(New FieldMapping("L", "L", False, "Double", DataType.Double))
                .Add(New FieldMapping("S", "S", False, "Double", DataType.Double))
                .Add(New FieldMapping("M", "M", False, "Double", DataType.Double))

            End With
            GetMappings = oMappings

        End Function

    End Class

    Public Class WtLengthMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As New FieldMappings
            With oMappings
                .TableName = "WtLength"

                .Add(New FieldMapping("Gender", "Sex", False, "Int32", DataType.Double))


                ' The same first name, HeightCm, is paired with the LengthCm column here, so rows
                ' of either table come out under identical names.
                .Add(New FieldMapping("HeightCm", "LengthCm", False, "Double", DataType.Double))
                .Add(New FieldMapping("L", "L", False, "Double", DataType.Double))
                .Add(New FieldMapping("S", "S", False, "Double", DataType.Double))
                .Add(New FieldMapping("M", "M", False, "Double", DataType.Double))

            End With
            GetMappings = oMappings

        End Function

    End Class
End Namespace
