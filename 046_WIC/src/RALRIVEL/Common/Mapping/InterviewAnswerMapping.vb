' Builds the table mapping for InterviewAnswer rows. Each entry gives a property, its column, a
' key flag, a .NET type name and a database type, plus a length and an insert or update role where
' needed. Each call returns a new FieldMappings, which InterviewAnswer.InitObject assigns to the
' object.
Namespace WIC.Common.Mapping
Public Class InterviewAnswerMapping
	Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
	'-----------------------------------------------------------------------------
	' GetMappings - Get the information about the table.
	' This allows a class to be saved and retrieved from a table.
	'-----------------------------------------------------------------------------
	Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
		Dim lFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings()

		With lFieldMappings
			.TableName = "InterviewAnswer"
			' The three entries flagged True (interview, question and answer ID) carry the same
			' flag StringTableRowMapping sets on its primary key, so together they identify a row.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewID", "InterviewID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewQuestionID", "InterviewQuestionID", True, "Int64", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewAnswerID", "InterviewAnswerID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NextInterviewQuestionID", "NextInterviewQuestionID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewTextID", "InterviewTextID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			' The Boolean flags map to Bit columns of length 1.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RequireComment", "RequireComment", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Bit, 1))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Active", "Active", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Bit, 1))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SortValue", "SortValue", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			' CreateUserID and CreateDate are marked insert-only, and ModifyUserID and ModifyDate
			' update-only. The dates go to columns CreateDtTm and ModifyDtTm, whose names differ
			' from the properties.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertTimeStamp))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateTimeStamp))
			' Length 10 bounds the NextAction code held by InterviewAnswer.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NextAction", "NextAction", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
		End With

		Return lFieldMappings
	End Function 'GetMappings


End Class
End Namespace
