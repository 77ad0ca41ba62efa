' Maps state-level other-program participation records to the OTHPROGRAMCONTACTSTATE table. It has
' the same shape as the local map: a flagged integer Identifier, StateWicId, a one-character
' StateLocal and four audit columns.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class OtherStateProgramParticipationMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "OTHPROGRAMCONTACTSTATE"
				' Here the Identifier property reads REFAGENCYID, while the local map binds the
				' same property name to OTHPROGRAMID. Code shared between the two maps sees one
				' property over two different columns.
				.Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Standard))
				.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
				.Add(New FieldMapping("StateLocal", "STATELOCAL", False, "String", DataType.String, 1))
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditInsertUser))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AuditInsertDate))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditUpdateUser))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AuditUpdateDate))
			End With

			Return mappings
		End Function
	End Class
End Namespace
