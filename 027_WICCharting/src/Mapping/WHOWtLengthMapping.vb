' Builds the property-to-column mapping for the WHOWtLength table. GetMappings creates a new
' FieldMappings on each call, sets its table name and adds one FieldMapping per property, all with
' the same False flag and DataType value 7.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class WHOWtLengthMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim resp As New FieldMappings()
            With resp
                .TableName = "WHOWtLength"

                '   Property -> Fields
                .Add(New FieldMapping("Gender", "Sex", False, "Int32", CType(7, DataType)))
                ' Property HeightCm reads column LengthCm. The names differ, so renaming either
                ' side means editing this string.
                .Add(New FieldMapping("HeightCm", "LengthCm", False, "Double", CType(7, DataType)))
                ' L, S and M use the same name for property and column, so renaming one side means
                ' editing both strings here.
                .Add(New FieldMapping("L", "L", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("S", "S", False, "Double", CType(7, DataType)))
                .Add(New FieldMapping("M", "M", False, "Double", CType(7, DataType)))
            End With

            Return resp
        End Function
    End Class
End Namespace
