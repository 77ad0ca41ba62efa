' Builds the field mapping list that EnrolleesListItem loads, with one nullable entry each for
' StateCode, County, LegalMunicipality and Count.
Namespace Mapping
''' <summary>
''' Declared without an access modifier, so the module is Friend and visible only inside this
''' assembly; its members are shared.
''' </summary>
Module EnrolleesListItemMapping

#Region " Constants "

    Public Const TABLE_NAME As String = "Enrollees"
    Public Const TABLE_ALIAS As String = ""

#End Region

#Region " Class Variables "

    Private mFieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

#End Region

#Region " GetMappings "

    ''' <summary>
    ''' map fields to/from table and their values
    ''' </summary>
    Public Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings


        ' Each call builds a new FieldMappings and keeps it in the module field before returning
        ' it; the text entries give lengths 30, 30 and 50, and the numeric Count gives 0.
        mFieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings( _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            30, "StateCode", "StateCode"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            30, "County", "County"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            50, "LegalMunicipality", "LegalMunicipality"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            "", DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
            0, "Count", "Count") _
            )

        Return mFieldMappings

    End Function

#End Region

End Module


End Namespace
