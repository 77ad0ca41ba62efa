Namespace Global.DRALENIA.BPDS.DataAccess.MappingExtentions

    ''' <summary>
    ''' A field mapping built with named arguments (IsPrimaryKey, DataType for the property's type,
    ''' ExternalDataType for the column's, length, fieldType), or from the column type alone, where
    ''' the property's type follows from the column's: dates are Date, numbers Int32, bits Boolean and
    ''' text String.
    ''' </summary>
    Public Class FieldMapping
        Inherits DRALENIA.BPDS.DataAccess.FieldMapping

        Public Sub New(ByVal PropertyName As String, ByVal ColumnName As String, ByVal IsPrimaryKey As Boolean, ByVal DataType As String, ByVal ExternalDataType As DRALENIA.BPDS.DataAccess.DataType, Optional ByVal length As Integer = 0, Optional ByVal fieldType As FieldTypeEnum = FieldTypeEnum.ftDefault)
            MyBase.New(PropertyName, ColumnName, IsPrimaryKey, DataType, ExternalDataType, length, fieldType)
        End Sub

        Public Sub New(ByVal PropertyName As String, ByVal ColumnName As String, ByVal IsPrimaryKey As Boolean, ByVal ExternalDataType As DRALENIA.BPDS.DataAccess.DataType, Optional ByVal length As Integer = 0)
            MyBase.New(PropertyName, ColumnName, IsPrimaryKey, PropertyTypeOf(ExternalDataType), ExternalDataType, length, FieldTypeEnum.ftDefault)
        End Sub

        Private Shared Function PropertyTypeOf(ByVal columnType As DRALENIA.BPDS.DataAccess.DataType) As String
            Select Case columnType
                Case DRALENIA.BPDS.DataAccess.DataType.DateTime
                    Return "Date"
                Case DRALENIA.BPDS.DataAccess.DataType.Numeric
                    Return "Int32"
                Case DRALENIA.BPDS.DataAccess.DataType.Bool
                    Return "Boolean"
                Case Else
                    Return "String"
            End Select
        End Function

    End Class

End Namespace
