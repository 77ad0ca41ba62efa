' Builds the table mapping for Interview rows: the interview ID flagged True as the key, a
' 10-character type code and the four audit columns. Each call returns a new FieldMappings that
' Interview.InitObject assigns to its object.
Namespace WIC.Common.Mapping
Public Class InterviewMapping
	Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
	'-----------------------------------------------------------------------------
	' GetMappings - Get the information about the table.
	' This allows a class to be saved and retrieved from a table.
	'-----------------------------------------------------------------------------
	Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

		Dim lFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings()

		With lFieldMappings
			.TableName = "Interview"
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewID", "InterviewID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			' Ten characters hold any of the codes in InterviewTypes.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewType", "InterviewType", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
			' Create fields are insert-only and modify fields update-only; property CreateDate
			' maps to column CreateDtTm and ModifyDate to ModifyDtTm.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertTimeStamp))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateTimeStamp))
		End With
		Return lFieldMappings
	End Function

End Class
End Namespace
