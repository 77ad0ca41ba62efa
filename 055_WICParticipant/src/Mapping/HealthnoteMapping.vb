' Supplies the column list for HealthNote rows stored in the Healthnote table. GetMappings builds
' fourteen FieldMapping entries in one expression: NoteId, StateWicId and CertStartDate, the note
' Text, the audit columns, then TypeCode, UpdateRecordCode, Template, IsProtected and the two
' numeric codes. Each entry pairs a column name with a property name, the two identical in every
' entry here, and gives the nullability marker, data type and length.
Namespace Mapping
''' <summary>
''' Columns for HealthNote. The first name of each FieldMapping is the column and the second is the
''' property.
''' </summary>
Module HealthnoteMapping

#Region " Constants "

    ''' <summary>
    ''' Spelled Healthnote with a lower-case n, while the business object is HealthNote. GetMappings
    ''' does not read this constant.
    ''' </summary>
    Public Const TABLE_NAME As String = "Healthnote"
    ''' <summary>
    ''' Empty alias passed to all fourteen entries.
    ''' </summary>
    Public Const TABLE_ALIAS As String = ""

#End Region

#Region " Class Variables "

    ''' <summary>
    ''' Holds only the latest list; each call replaces it with a new one.
    ''' </summary>
    Private mFieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

#End Region

#Region " Methods "

    ''' <summary>
    ''' map fields to/from table and their values
    ''' </summary>
    Public Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        ' Built anew on each call; mFieldMappings keeps only the last. NoteId, ModifyUserId and
        ' ModifyDate use csYesButIgnore, unlike the other columns. Text has length 0, while the
        ' other text columns have 60. ApplicationAreaCode and NoteSubjectID are csNumeric, though
        ' HealthNote holds them as strings. IsSystemNote, ApplicationArea and
        ' NoteSubjectDescription have no entry, so they map to no column.
        mFieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings( _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csYesButIgnore, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
            0, "NoteId", "NoteId"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            60, "StateWicId", "StateWicId"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
        DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDate, _
            0, "CertStartDate", "CertStartDate"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            0, "Text", "Text"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            60, "CreateUserId", "CreateUserId"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
            0, "CreateDate", "CreateDate"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csYesButIgnore, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            60, "ModifyUserId", "ModifyUserId"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csYesButIgnore, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
             0, "ModifyDate", "ModifyDate"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            60, "TypeCode", "TypeCode"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            60, "UpdateRecordCode", "UpdateRecordCode"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
            60, "Template", "Template"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsProtected", "IsProtected"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
            0, "ApplicationAreaCode", "ApplicationAreaCode"), _
          New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
            0, "NoteSubjectID", "NoteSubjectID") _
            )

        ' StateWicId is csText of length 60 here, whereas GsChangeHouseholdIdMapping declares it
        ' csNumeric, so a change to StateWicId's type must be made in each mapping separately.
        ' CertStartDate is csDate as in GoalContactMapping, while CreateDate and ModifyDate are
        ' csDateTime. NoteId is the only numeric column that is not csNullable.
        Return mFieldMappings

    End Function

#End Region

End Module
End Namespace
