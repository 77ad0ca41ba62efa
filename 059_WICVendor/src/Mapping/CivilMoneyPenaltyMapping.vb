' Maps civil money penalty properties to the VENDORCIVILMONEYPENALTY table's columns and returns a
' new FieldMappings on each call. The first entry is the only one passed True as the third
' argument. It is followed by the penalty fields and then four audit entries tagged with
' FieldTypeEnum.
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping

	''' <summary>
	''' Models the database mapping for VENDORCIVILMONEYPENALTY 
	''' </summary>	
	''' <remarks></remarks>
	Public Class CivilMoneyPenaltyMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		''' <summary>
		'''  Returns the field mappings
		''' </summary>
		''' <returns>FieldMappings</returns>
		''' <remarks></remarks>
		Public Shared Function GetMappings() As FieldMappings

			Dim map As New FieldMappings
			With map
				.TableName = "VENDORCIVILMONEYPENALTY"
				' CMPID is the key; SaveCivilMoneyPenalty sets it to its follow-up activity's id.
				.Add(New FieldMapping("CMPID", "CIVILMONEYPENALTYID", True, "Int32", DataType.DbInt, 0))
				.Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
				' DisqDays reads DAYSDQ, so this mapping and the list-item mapping name the same
				' column.
				.Add(New FieldMapping("DisqDays", "DAYSDQ", False, "Int32", DataType.DbInt, 0))
				.Add(New FieldMapping("PenaltyDate", "PENALTYDATE", False, "Date", DataType.DbDate, 0))
				' PenaltyAssessed pairs a Decimal property type with DataType.DbInt.
				.Add(New FieldMapping("PenaltyAssessed", "PENALTYASSESSED", False, "Decimal", DataType.DbInt, 0))
				.Add(New FieldMapping("StaffMember", "STAFFMEMBER", False, "String", DataType.DbString, 20))
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.DbString, 20, FieldMapping.FieldTypeEnum.CreateUser))
				' The audit timestamp properties are named CreateDttm and ModifyDttm here, not
				' CreateDate and ModifyDate as in the appeal mapping.
				.Add(New FieldMapping("CreateDttm", "CREATEDTTM", False, "Date", DataType.DbDate, 0, FieldMapping.FieldTypeEnum.CreateTimeStamp))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.DbString, 20, FieldMapping.FieldTypeEnum.ModifyUser))
				.Add(New FieldMapping("ModifyDttm", "MODIFYDTTM", False, "Date", DataType.DbDate, 0, FieldMapping.FieldTypeEnum.ModifyTimeStamp))
			End With

			Return map

		End Function

	End Class

End Namespace
