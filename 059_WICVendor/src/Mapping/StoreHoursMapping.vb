' Maps a vendor's weekly store hours to the STOREHOURS table, with an open and a close field for
' each day from Monday to Sunday, then the update-record code and audit fields. GetMappings
' returns a new FieldMappings set per call. VendorId is the only field with the third argument
' True, and there is no generated id, so the vendor id supplied by the caller is the key value.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	''' <summary>
	''' Maps to STOREHOURS table.
	''' </summary>
	Public Class StoreHoursMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "STOREHOURS"

				' This key has no FieldTypeEnum tag and no generator; it uses the six-character
				' VendorId length found in the other mappings here.
				.Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
				' Each open and close time is held as a four-character DataType.String rather than
				' a DateTime, so the value is stored exactly as given and no time conversion takes
				' place in this mapping.
				.Add(New FieldMapping("MondayOpen", "MONDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("MondayClose", "MONDAYCLOSE", False, "String", DataType.String, 4))
				.Add(New FieldMapping("TuesdayOpen", "TUESDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("TuesdayClose", "TUESDAYCLOSE", False, "String", DataType.String, 4))
				.Add(New FieldMapping("WednesdayOpen", "WEDNESDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("WednesdayClose", "WEDNESDAYCLOSE", False, "String", DataType.String, 4))
				.Add(New FieldMapping("ThursdayOpen", "THURSDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("ThursdayClose", "THURSDAYCLOSE", False, "String", DataType.String, 4))
				.Add(New FieldMapping("FridayOpen", "FRIDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("FridayClose", "FRIDAYCLOSE", False, "String", DataType.String, 4))
				.Add(New FieldMapping("SaturdayOpen", "SATURDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("SaturdayClose", "SATURDAYCLOSE", False, "String", DataType.String, 4))
				.Add(New FieldMapping("SundayOpen", "SUNDAYOPEN", False, "String", DataType.String, 4))
				.Add(New FieldMapping("SundayClose", "SUNDAYCLOSE", False, "String", DataType.String, 4))
				' UPDATERECORD is bound to the property UpdateRecordCode, as in the
				' special-training, issuance and replacement mappings.
				.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))

				'audit information
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				' The create date uses DateInsertOnly and the modify date DateUpdateOnly.
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))
			End With
			Return mappings
		End Function


	End Class


End Namespace
