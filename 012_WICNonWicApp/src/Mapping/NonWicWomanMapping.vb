' Builds the field mappings for the NonWicWoman table. Each property is paired with its column,
' type and string length. The id is filled on insert by the same GetNextNonWicId procedure the
' infant mapping uses, and four audit fields are tagged by FieldTypeEnum.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace Mapping
	Public Class NonWicWomanMapping
		Inherits MappingBase

#Region "  Public Methods  "

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings
			Dim id As New BPDS.ValueGenerator

			' The second parameter and OutputPropertyName both use the name NonWicWomanId. It is
			' passed as an empty string, and the generated id is stored in that property when a
			' row is inserted.
			id.By = BPDS.ValueGenerator.Method.StoredProcedure
			id.Function = "GetNextNonWicId"
			id.Parameters.Add("MachineId", Utilities.GetMachineId)
			id.Parameters.Add("NonWicWomanId", "")
			id.On = BPDS.ValueGenerator.Mode.Insert
			id.OutputPropertyName = "NonWicWomanId"

			With mappings
				.TableName = "NonWicWoman"
				' Only this mapping passes True as the third argument.
				.Add(New FieldMapping("NonWicWomanId", "NonWicWomanId", True, "Int32", DataType.Int32, id))
				.Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
				.Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
				.Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))
				' Several property names differ from their columns. Address, City, State and
				' ZipCode map to the Mail-prefixed columns, and Telephone maps to Telephone1.
				' Renaming either side means editing this pairing.
				.Add(New FieldMapping("Address", "MailAddress", False, "String", DataType.String, 50))
				.Add(New FieldMapping("City", "MailCity", False, "String", DataType.String, 30))
				.Add(New FieldMapping("State", "MailState", False, "String", DataType.String, 2))
				.Add(New FieldMapping("ZipCode", "MailZip", False, "String", DataType.String, 9))
				.Add(New FieldMapping("Telephone", "Telephone1", False, "String", DataType.String, 10))
				' These four audit mappings match the ones in NonWicInfantMapping, including the
				' CreateDTTM and ModifyDTTM column names and the 20-character user-id length.
				.Add(New FieldMapping("CreateUserId", "CreateUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
				.Add(New FieldMapping("CreateDate", "CreateDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
				.Add(New FieldMapping("ModifyUserId", "ModifyUserId", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
				.Add(New FieldMapping("ModifyDate", "ModifyDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
			End With

			'Done
			Return mappings
		End Function

#End Region

	End Class
End Namespace
