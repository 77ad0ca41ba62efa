' Describes how special-training records map between object properties and SPECIALTRAINING
' columns. GetMappings builds a new FieldMappings set on each call. Each FieldMapping pairs a
' property name with a column name, a .NET type name, a DataType and a length, and audit columns
' also carry a FieldTypeEnum tag.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

	Public Class SpecialTrainingMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "SPECIALTRAINING"

				' SpecialTrainingId is the only field here with the third argument True, and it is
				' tagged Primary. Its property type is Int32, while the column is mapped as
				' DataType.Decimal with length 0.
				.Add(New FieldMapping("SpecialTrainingId", "SPECIALTRAININGID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Primary))
				.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
				.Add(New FieldMapping("ScheduleDate", "SCHEDULEDDATE", False, "Date", DataType.DateTime, 0))
				.Add(New FieldMapping("SpecialTrainingTypeCode", "SPECIALTRAININGTYPE", False, "String", DataType.String, 3))
				.Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.String, 4000))


				.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				' CreateDate is tagged CreateDTTM, while the create dates in the other mappings
				' here use DateInsertOnly; code that switches on FieldTypeEnum sees these as
				' distinct values.
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))
			End With
			Return mappings
		End Function

	End Class

End Namespace
