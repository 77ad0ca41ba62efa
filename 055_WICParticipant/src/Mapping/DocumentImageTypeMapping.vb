' Maps a document image type lookup row to DOCUMENTIMAGETYPE. The row has a two-character code as
' its single key, a description of up to 100 characters, and four audit columns. GetMappings
' returns a new FieldMappings on each call, so changing one result does not affect another.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DocumentImageTypeMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "DOCUMENTIMAGETYPE"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DocumentImageTypeCd", "DOCUMENTIMAGETYPECD", True, "String", DataType.String, 2))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 100))
                ' Each audit entry carries a FieldTypeEnum tag naming its role as create or
                ' modify, user or date. The date properties CreateDate and ModifyDate sit on
                ' columns ending in DTTM and pass 0 for length.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

            End With
            Return mappings
        End Function
    End Class
End Namespace
