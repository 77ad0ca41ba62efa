' Maps a candidate duplicate pair to the DuplicateParticipants table. The row has a 16-character
' string key, the two state WIC IDs being compared, a whole-number match percentage, a
' one-character duplicate flag and four audit columns. GetMappings builds a new FieldMappings each
' call and returns it.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DuplicateParticipantMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "DuplicateParticipants"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DuplicateParticipantID", "DuplicateParticipantID", True, "String", DataType.String, 16))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWICID1", "StateWICID1", False, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWICID2", "StateWICID2", False, "String", DataType.String, 8))
                ' PercentMatch is the only numeric entry here, typed Int32 with length 0, so a
                ' fractional percentage cannot be held.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PercentMatch", "PercentMatch", False, "Int32", DataType.Integer, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsDuplicate", "IsDuplicate", False, "String", DataType.String, 1))
                ' The two audit user properties are spelled CREATEUSERID and MODIFYUSERID, the
                ' same as their columns, while the date properties use CreateDate and ModifyDate.
                ' Each first string is the property name the entry maps, so keep these spellings
                ' when editing this block.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

            End With
            Return mappings
        End Function
    End Class
End Namespace
