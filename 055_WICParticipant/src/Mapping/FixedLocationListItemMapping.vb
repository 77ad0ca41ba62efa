' Builds the field mapping list that FixedLocationListItem.InitObject loads into FieldValues, one
' entry per mapped field with its nullability, data type, length and names.
Namespace Mapping

    ''' <summary>
    ''' Public, unlike the Enrollees mapping module, so code outside this assembly can call
    ''' GetMappings.
    ''' </summary>
    Public Module FixedLocationListItemMapping


#Region " Constants "

        Public Const TABLE_NAME As String = "FixedLocation"
        Public Const TABLE_ALIAS As String = ""

#End Region

#Region " Class Variables "

        ''' <summary>
        ''' Module fields are shared, so this holds the list from the most recent GetMappings call.
        ''' </summary>
        Private mFieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

#End Region

#Region " Methods "

        ''' <summary>
        ''' map fields to/from table and their values
        ''' </summary>
        Public Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            ' Five entries: Description is nullable text of 60, FixedLocationId a non-nullable
            ' number, the CreateUser entry non-nullable text of 60, CreateDate a non-nullable
            ' date-time and ModifyDate a nullable one; number and date entries pass length 0.
            mFieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    60, "Description", "Description"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
                    0, "FixedLocationId", "FixedLocationId"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    60, "CreateUser", "CreateUserId"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
                    0, "CreateDate", "CreateDate"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
                    0, "ModifyDate", "ModifyDate") _
                )

            Return mFieldMappings

        End Function

#End Region

    End Module

End Namespace
