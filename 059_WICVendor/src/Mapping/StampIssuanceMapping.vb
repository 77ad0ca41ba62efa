' Maps stamp-issuance records to the STAMPISSUANCE table, pairing each property with its
' upper-case column, a type name, a DataType and a length. GetMappings returns a fresh
' FieldMappings set on every call, closing with the four audit fields shared by most mappings
' here.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	Public Class StampIssuanceMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "STAMPISSUANCE"

				' StampIssuanceId has the third argument True but no FieldTypeEnum tag and a
				' length of 10, unlike the Primary-tagged keys elsewhere that use length 0.
				.Add(New FieldMapping("StampIssuanceId", "STAMPISSUANCEID", True, "Int32", DataType.Decimal, 10))
				.Add(New FieldMapping("IssueDate", "ISSUEDDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
				.Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
				.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
				' The create pair is tagged InsertOnly and DateInsertOnly, and the modify pair
				' UpdateOnly and DateUpdateOnly.
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))
			End With
			Return mappings
		End Function
	End Class

End Namespace
