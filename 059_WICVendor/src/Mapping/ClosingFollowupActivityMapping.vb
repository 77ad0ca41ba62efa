' Builds a new field-mapping set for the ClosingFollowupActivity table on every call. Each entry
' pairs an object property with its column, a .NET type name and a database type. Nothing is
' cached, so each caller gets its own collection.
Namespace Mapping
    Public Class ClosingFollowupActivityMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "ClosingFollowupActivity"

                ' OpeningTypeID is the only field passed True in the third argument. No
                ' ValueGenerator is attached, so nothing in this mapping supplies its value on
                ' insert.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OpeningTypeID", "OpeningTypeID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClosingTypeID", "ClosingTypeID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt))

                ' The audit fields share one pattern: user ids are 20-character DbChar, dates pass
                ' 0 as the length, and each is tagged with its own FieldTypeEnum role.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Type", "Type", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt))


            End With
            Return mappings
        End Function
    End Class
End Namespace
