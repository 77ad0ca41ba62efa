' Maps the COMPLIANCEBUYLISTCHECK table. Two fields pass True in the third argument:
' ComplianceBuyListId and the eight-character SerialNumber stored in SERIALNO. No generator is
' attached, so nothing in this mapping produces either value.
Namespace Mapping
	Public Class ComplianceBuyListCheckMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
		Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
			Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
			With mappings
				.TableName = "COMPLIANCEBUYLISTCHECK"
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplianceBuyListId", "COMPLIANCEBUYLISTID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNumber", "SERIALNO", True, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 8))
				' The remaining fields are the shared trailer: a one-character UPDATERECORD code,
				' then the four audit columns, each tagged with its FieldTypeEnum role
				' (DoNotCompare, CreateDate, Modify, ModifyDate).
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
			End With
			Return mappings
		End Function
	End Class
End Namespace
