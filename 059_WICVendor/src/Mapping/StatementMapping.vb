' Maps statement definitions to the STATEMENT table: an id, a description, a template name and
' audit fields. GetMappings builds a fresh FieldMappings set per call, and the id is the one field
' tagged KeyGenerator.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	''' <summary>
	''' Maps to STATEMENT table.
	''' </summary>
	Public Class StatementMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "STATEMENT"

				' StatementId has the third argument True and the KeyGenerator tag. It is the only
				' KeyGenerator-tagged field in these mappings; StatusHistory and StoreType pass a
				' ValueGenerator instead.
				.Add(New FieldMapping("StatementId", "STMTID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.KeyGenerator))
				.Add(New FieldMapping("StatementDescription", "STMTDESC", False, "String", DataType.String, 50))
				.Add(New FieldMapping("StatementTemplateName", "STMTTEMPLATENAME", False, "String", DataType.String, 1000))
				' The audit properties are named CreateUser and ModifyUser rather than
				' CreateUserId and ModifyUserId, though the columns are the same.
				.Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))

			End With

			Return mappings
		End Function

	End Class

End Namespace
