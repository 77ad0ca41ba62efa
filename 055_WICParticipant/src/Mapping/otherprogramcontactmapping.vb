' Maps program contact records to the OTHPROGRAMCONTACT table. Unlike the local and state
' participation maps, four columns carry the True flag here: StateWicId, ContactDate, Statelocal
' and ProgramId. The audit columns come last, unflagged.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class OtherProgramContactMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "OTHPROGRAMCONTACT"
				.Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
				.Add(New FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
				.Add(New FieldMapping("Statelocal", "STATELOCAL", True, "String", DataType.String, 1))
				.Add(New FieldMapping("ProgramId", "PROGRAMID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				' Create and modify stamps use the same four audit field types and 20-character
				' user ids as the participation maps. The two audit date columns pass length 0,
				' like the other dates.
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditInsertUser))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AuditInsertDate))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditUpdateUser))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AuditUpdateDate))
			End With

			Return mappings
		End Function
	End Class
End Namespace
