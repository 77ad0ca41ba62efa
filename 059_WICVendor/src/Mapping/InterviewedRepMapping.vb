' Builds a new column map for the INTERVIEWEDREP table on each call. The map is a FieldMappings
' holding property-to-column pairs with type names, database types and sizes. The key column gets
' its value from a stored-procedure generator. That generator is set up first and then passed into
' the first mapping, so all of its settings must be in place before the With block runs.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InterviewedRepMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
	Dim mappings As New FieldMappings

	' id generator
	Dim valuegen As New DRALENIA.BPDS.ValueGenerator
	valuegen.By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
	valuegen.Function = "GetNextValue"
	valuegen.Parameters.Add("keycode", "InterviewedRep")
	' This value is read when GetMappings runs, so the generator receives the user name current at
	' mapping time, not the one current when a row is later inserted.
	valuegen.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
	valuegen.Parameters.Add("InterviewedRepId", "")
	' The generator is tied to insert mode. OutputPropertyName matches the property name of the
	' first mapping below.
	valuegen.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
	valuegen.OutputPropertyName = "InterviewedRepId"

	With mappings
		.TableName = "INTERVIEWEDREP"
		' The generator object takes the place of a FieldTypeEnum value as the last argument.
		.Add(New FieldMapping("InterviewedRepId", "INTERVIEWEDREPID", True, "Int32", DataType.Int, 0, valuegen))
		' This field is tagged ParentID and flagged True like the key, and it uses the
		' MONITORINGVISITID column that MonitoringVisitMapping flags True.
		.Add(New FieldMapping("MonitoringVisitId", "MONITORINGVISITID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.ParentID))
        	.Add(New FieldMapping("Title", "TITLE", False, "String", DataType.NVarChar, 20))
        	.Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.NVarChar, 20))
        	.Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.NVarChar, 25))
        	.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.NVarChar, 1))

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
