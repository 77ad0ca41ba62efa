' Maps MAILMERGEFIELDS to a field name and a group name plus the audit columns. No field is
' flagged True.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MailMergeFieldsMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
	Dim mappings As New FieldMappings

	With mappings
		.TableName = "MAILMERGEFIELDS"
		' The FieldName property reads the ALIAS column, so the property and column names differ
		' here.
		.Add(New FieldMapping("FieldName", "ALIAS", False, "String", DataType.NVarChar, 100))
        	' GroupName is given Nothing instead of a column name; it is the only such mapping in
        	' these files.
        	.Add(New FieldMapping("GroupName", Nothing, False, "String", DataType.NVarChar, 100))
		'Audit fields
		.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.CreateUserID))
		.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
		.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.NVarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserID))
		.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

	End With

        Return mappings
    End Function

End Class
End Namespace
