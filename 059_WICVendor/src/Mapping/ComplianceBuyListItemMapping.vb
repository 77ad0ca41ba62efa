' Maps the COMPLIANCEBUYFI table, whose rows carry a compliance buy id, a food instrument id and a
' vendor. Its key comes from the GetNextValue stored procedure with the keycode ComplianceBuyFI.
' The generator is configured before the mappings are added, because the key field's FieldMapping
' takes it as an argument.
Imports WIC.Vendor.Mapping

Namespace Mapping
	Public Class ComplianceBuyListItemMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
		Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
			Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
			Dim id_Generator As New DRALENIA.BPDS.ValueGenerator
			With id_Generator
				.By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
				.Function = "GetNextValue"
                .Parameters.Add("keycode", "ComplianceBuyFI")
                ' This is evaluated when GetMappings runs, so the modifying user passed to the
                ' procedure is the current thread principal at that call.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
				.Parameters.Add("ComplianceBuyFIId", "")
				.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
				.OutputPropertyName = "ComplianceBuyFIId"
			End With

			With mappings
                .TableName = "COMPLIANCEBUYFI"
                ' The key column COMPLIANCEBUYFIID is read and written through the
                ' ComplianceBuyListId property. It is the only field that carries the generator.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplianceBuyListId", "COMPLIANCEBUYFIID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, id_Generator))
				' ComplianceBuyId and FoodInstrumentId are integer references tagged Primary, both
				' with False in the third argument.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplianceBuyId", "COMPLIANCEBUYID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                ' EducationalBuy is a one-character DbChar field whose column name keeps mixed
                ' case. It is added after the audit fields.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EducationalBuy", "EducationalBuy", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
            End With
			Return mappings
		End Function
	End Class
End Namespace
