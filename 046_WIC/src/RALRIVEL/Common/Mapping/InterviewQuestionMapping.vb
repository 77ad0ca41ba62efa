' Builds the table mapping for InterviewQuestion rows, giving for each property its column name,
' key flag, .NET type name and database type. A fresh FieldMappings is made on each call and
' handed to InterviewQuestion.InitObject. The first argument of each entry must match a property
' name of InterviewQuestion, and the second names the column.
Namespace WIC.Common.Mapping
Public Class InterviewQuestionMapping
	Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
	'-----------------------------------------------------------------------------
	' GetMappings - Get the information about the table.
	' This allows a class to be saved and retrieved from a table.
	'-----------------------------------------------------------------------------
	Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

		Dim lFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings()

		With lFieldMappings
			.TableName = "InterviewQuestion"
			' InterviewID and InterviewQuestionID are the only entries flagged True, the flag
			' StringTableRowMapping sets on its primary key, so together they identify a row.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewID", "InterviewID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewQuestionID", "InterviewQuestionID", True, "Int64", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("QuestionType", "QuestionType", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AnswerType", "AnswerType", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewTextID", "InterviewTextID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InterviewNameID", "InterviewNameID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("RequireAnswer", "RequireAnswer", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Bit, 1))
            ' The two range dates pass no length or field type, unlike the audit dates below,
            ' which are marked as insert or update time stamps.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EffectiveDate", "EffectiveDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EndDate", "EndDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SortValue", "SortValue", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger))
			' Audit columns: the create pair is marked insert-only and the modify pair
			' update-only. The date properties map to columns named CreateDtTm and ModifyDtTm.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertTimeStamp))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateTimeStamp))
		End With
		Return lFieldMappings
	End Function


End Class
End Namespace
