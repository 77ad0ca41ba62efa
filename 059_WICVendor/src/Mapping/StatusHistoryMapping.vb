' Maps vendor status-history rows to the STATUSHISTORY table. Before the fields are added, a
' ValueGenerator is configured to obtain the StatusHistoryId from the GetNextStatusHistoryId
' database sequence function. That generator is attached to the id mapping in place of a
' FieldTypeEnum tag. GetMappings builds both the generator and the field set anew on each call.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	''' <summary>
	''' Maps to STATUSHISTORY table
	''' </summary>
	Public Class StatusHistoryMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings


			Dim mappings As New FieldMappings
			Dim generator As ValueGenerator

			With mappings
				.TableName = "STATUSHISTORY"

				' The generator is told to run the SequenceFunction method on the Database,
				' calling GetNextStatusHistoryId with a StatusHistoryId parameter whose value is
				' an empty string. It writes its result to the property named by
				' OutputPropertyName, which must equal the first argument of the id mapping below.
				generator = New ValueGenerator()
				generator.By = ValueGenerator.Method.SequenceFunction
				generator.Function = "GetNextStatusHistoryId"
				generator.Parameters.Add("StatusHistoryId", "")
				generator.On = ValueGenerator.Mode.Database
				generator.OutputPropertyName = "StatusHistoryId"

				' The property type string here is Int, not the Int32 used by the other keys.
				.Add(New FieldMapping("StatusHistoryId", "STATUSHISTORYID", True, "Int", DataType.Decimal, 0, generator))
				' VendorId also has the third argument True, so StatusHistoryId and VendorId are
				' the two fields flagged this way.
				.Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
				.Add(New FieldMapping("Status", "STATUS", False, "String", DataType.String, 1))
				.Add(New FieldMapping("Dateofchange", "DATEOFCHANGE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))

				'audit information
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				.Add(New FieldMapping("CreateDTTM", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDTTM", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))

			End With
			Return mappings
		End Function
	End Class
End Namespace
