' Describes how InvAuditFI rows map to properties. Each row has an identity key, a plain
' InvAuditID integer, an eight-character serial number and an integer record type, followed by the
' four audit columns tagged with their FieldTypeEnum roles.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InvAuditFIMapping
    Inherits MappingBase

     Public Shared Function GetMappings() As FieldMappings
	Dim mappings As New FieldMappings

	With mappings
		.TableName = "InvAuditFI"
		' Only the key carries True and the Identity tag; InvAuditID is flagged False and has no
		' ParentID tag.
		.Add(New FieldMapping("InvAuditFIID", "InvAuditFIID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Identity))
		.Add(New FieldMapping("InvAuditID", "InvAuditID", False, "Int32", DataType.Int, 0))
		.Add(New FieldMapping("SerialNo", "SerialNo", False, "String", DataType.NVarChar, 8))
        		.Add(New FieldMapping("RecType", "RecType", False, "Int32", DataType.Int, 0))

        	'Audit fields
		.Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
		.Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

	End With

        Return mappings
    End Function

End Class
End Namespace
