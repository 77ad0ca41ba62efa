' Maps returned-stamp records to the STAMPRETURNED table: the stamp number, the vendor, the return
' date, the update-record code and the audit fields. Each GetMappings call returns a newly built
' FieldMappings set, with StampReturnedId as its Primary-tagged key.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	''' <summary>
	''' Maps to STAMPRETURNED table.
	''' </summary>
	Public Class StampReturnedMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "STAMPRETURNED"

				' The third argument is True and the field is tagged Primary, with Int32 as the
				' property type over a Decimal column of length 0.
				.Add(New FieldMapping("StampReturnedId", "STAMPRETURNEDID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Primary))
				.Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
				.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
				.Add(New FieldMapping("StampReturnedDate", "STAMPRETURNEDDATE", False, "Date", DataType.DateTime, 0))
				' The property here is UpdateRecord, while several other mappings bind the same
				' UPDATERECORD column to UpdateRecordCode; the first argument must match this
				' entity's own property name.
				.Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))

			End With
			Return mappings
		End Function
	End Class

End Namespace
