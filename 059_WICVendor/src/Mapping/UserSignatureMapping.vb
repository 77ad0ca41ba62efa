' Maps a stored user signature onto the USERESIGN table: the user id, the signature bytes, a hash
' column and the audit fields. GetMappings creates, fills and returns a new FieldMappings in one
' pass.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping

    Public Class UserSignatureMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "USERESIGN"
                ' UserId is the only entry passed True and has no field kind, so the id is a plain
                ' 20-character string rather than an AutoNumber.
                .Add(New FieldMapping("UserId", "USERID", True, "String", db.String, 20))
                ' The signature and the SHA512HASH column are both Byte[] over LongBlob, sized
                ' Integer.MaxValue in place of a fixed length.
                .Add(New FieldMapping("SignatureData", "CSIGNATURE", False, "Byte[]", db.LongBlob, Integer.MaxValue))
                .Add(New FieldMapping("SignatureHash", "SHA512HASH", False, "Byte[]", db.LongBlob, Integer.MaxValue))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditModifyDate))
            End With
            Return mappings
        End Function

    End Class

End Namespace
