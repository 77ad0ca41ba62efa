' Builds the field mappings for the NonWicWomanInfant table, which the infant business object
' loads in InitObject. Each entry pairs a property name with a column name, a type and, for
' strings, a length. The infant id is paired with a generator that runs a stored procedure on
' insert.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Common

Namespace Mapping
	Public Class NonWicInfantMapping
		Inherits MappingBase

#Region "  Public Methods  "

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings
			Dim id As New BPDS.ValueGenerator

			' On insert the GetNextNonWicId procedure is called with the Utilities.GetMachineId
			' result and an empty NonWicWomanInfantId parameter. The generated value is written to
			' the property of that same name.
			id.By = BPDS.ValueGenerator.Method.StoredProcedure
			id.Function = "GetNextNonWicId"
			id.Parameters.Add("MachineId", Utilities.GetMachineId)
			id.Parameters.Add("NonWicWomanInfantId", "")
			id.On = BPDS.ValueGenerator.Mode.Insert
			id.OutputPropertyName = "NonWicWomanInfantId"

			With mappings
				.TableName = "NonWicWomanInfant"
				' The third argument is True only for this id and NonWicWomanId. Only the id
				' carries the generator.
				.Add(New FieldMapping("NonWicWomanInfantId", "NONWICWOMANINFANTID", True, "Int32", DataType.Int32, id))
				.Add(New FieldMapping("NonWicWomanId", "NonWicWomanId", True, "Int32", DataType.Int32))
				.Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
				.Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
				.Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))
				.Add(New FieldMapping("DateOfBirth", "DateOfBirth", False, "Date", DataType.Date))
				' The four audit mappings are tagged with FieldTypeEnum values. Their columns are
				' named CreateDTTM and ModifyDTTM, not after the properties.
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
