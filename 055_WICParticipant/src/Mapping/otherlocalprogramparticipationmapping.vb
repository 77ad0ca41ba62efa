' Maps local other-program participation records to the OTHPROGRAMCONTACTLOCAL table. It holds an
' integer Identifier bound to OTHPROGRAMID, a StateWicId, a one-character StateLocal and four
' audit columns. Each call returns a newly built FieldMappings.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class OtherLocalProgramParticipationMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "OTHPROGRAMCONTACTLOCAL"
				.Add(New FieldMapping("Identifier", "OTHPROGRAMID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
				.Add(New FieldMapping("StateLocal", "STATELOCAL", False, "String", DataType.String, 1))
				' These four columns carry the audit field types instead of Standard, which sets
				' create and modify stamps apart from ordinary data. User ids allow 20 characters.
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditInsertUser))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AuditInsertDate))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditUpdateUser))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AuditUpdateDate))

			End With

			Return mappings
		End Function
	End Class
End Namespace
