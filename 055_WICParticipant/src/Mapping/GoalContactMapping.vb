' Maps GoalContact rows to properties. GetMappings builds a new FieldMappings list of ten
' FieldMapping entries, and each entry gives nullability, the table alias, a data type, a maximum
' length, the column name and the property name. Date columns carry length 0. Text columns take
' either a fixed length or one from Rule.MaxLengths, and CreateUserId and ModifyUser allow 30
' characters, half the 60 used in GsControlMapping. mFieldMappings is overwritten on each call and
' read only for the Return.
Namespace Mapping
    ''' <summary>
    ''' Goal contact mapping
    ''' </summary>
    Module GoalContactMapping

#Region " Constants "

        ''' <summary>
        ''' TABLE_NAME is not read inside this module; GetMappings uses only TABLE_ALIAS.
        ''' </summary>
        Public Const TABLE_NAME As String = "GoalContact"
        ''' <summary>
        ''' The same empty alias goes into all ten entries, so changing it here changes every
        ''' entry's alias at once.
        ''' </summary>
        Public Const TABLE_ALIAS As String = ""

#End Region

#Region " Class Variables "

        ''' <summary>
        ''' Holds the list from the latest GetMappings call. It is never read before being replaced,
        ''' so it does not act as a cache.
        ''' </summary>
        Private mFieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

#End Region

#Region " Methods "

        ''' <summary>
        ''' map fields to/from table and their values
        ''' </summary>
        Public Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            ' Built anew on each call, so every GoalContact gets its own instance and
            ' mFieldMappings keeps only the last. Column StateWicIdentifier fills StateWicId,
            ' and column WicStatusCode fills WicStatus. Code lengths come from
            ' Rule.MaxLengths, so a longer code must be allowed there too. ContactDate and
            ' CertStartDate are csDate, while CreateDate and ModifyDate are csDateTime.
            ' CreateUserId is the only not-nullable column.
            mFieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    60, "StateWicIdentifier", "StateWicId"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDate, _
                    0, "ContactDate", "ContactDate"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    CInt(Rule.MaxLengths.csGoalCode), "GoalCode", "GoalCode"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDate, _
                    0, "CertStartDate", "CertStartDate"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    CInt(Rule.MaxLengths.csWicStatusCode), "WicStatusCode", "WicStatus"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    CInt(Rule.MaxLengths.csGoalResultCode), "GoalResultCode", "GoalResultCode"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    30, "CreateUserId", "CreateUserId"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
                    0, "CreateDate", "CreateDate"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
                    0, "ModifyDate", "ModifyDate"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    30, "ModifyUser", "ModifyUser") _
                )

            ' The final entry uses ModifyUser as both column and property name, not the
            ' ModifyUserId name the other mappings use, and there is no ModifyUserId entry. A
            ' GoalContact property named ModifyUserId would therefore map to no column.
            Return mFieldMappings

        End Function

#End Region
    End Module
End Namespace
