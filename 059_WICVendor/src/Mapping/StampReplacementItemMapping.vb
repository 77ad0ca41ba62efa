' Maps stamp-replacement records to the STAMPREPLACEMENT table, covering the old and new stamp
' numbers, the bank and deactivation dates, the return reason and the usual audit fields.
' GetMappings builds and returns a new FieldMappings set each time it is called, so callers can't
' share state through it.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	''' <summary>
	''' Maps to STAMPREPLACEMENT table.
	''' </summary>
	Public Class StampReplacementItemMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "STAMPREPLACEMENT"

				' ReplaceStampId is the only field with the third argument True. Like
				' StampIssuanceId it has length 10 and no FieldTypeEnum tag.
				.Add(New FieldMapping("ReplaceStampId", "REPLACESTAMPID", True, "Int32", DataType.Decimal, 10))
				' Several property names differ from their columns, e.g. BankTerminationDate binds
				' BANKTERMDATE and ReturnedReasonCode binds RETURNEDREASON.
				.Add(New FieldMapping("BankTerminationDate", "BANKTERMDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("DeactivateDate", "DEACTIVATEDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("ReturnedReasonCode", "RETURNEDREASON", False, "String", DataType.String, 3))
				' OldStampNumber and NewStampNumber use the same seven-character length as
				' StampNumber in the issuance and returned mappings; keep these lengths equal when
				' changing any one of them.
				.Add(New FieldMapping("OldStampNumber", "OLDSTAMPNUMBER", False, "String", DataType.String, 7))
				.Add(New FieldMapping("IssueDate", "ISSUEDDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("BankEffectiveDate", "BANKEFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("NewStampNumber", "NEWSTAMPNUMBER", False, "String", DataType.String, 7))
				.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
				.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))

				'audit information
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				' The create date is tagged DateInsertOnly and the modify date DateUpdateOnly.
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))

			End With
			Return mappings
		End Function
	End Class

End Namespace
