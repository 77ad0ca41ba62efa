' Maps FoodDistributionItem to the FOODDISTRIBUTIONITEM table and sets how a new row gets its ID.
' GetMappings first builds a ValueGenerator that runs the GetNextValue stored procedure on insert.
' The procedure receives the key code, the current thread's user name and an empty
' DISTRIBUTIONITEMID, and DISTRIBUTIONITEMID is named as the output. The generator is then
' attached to the DistributionItemId field. The other fields cover description, category codes,
' flags, prices and audit columns, and everything, the generator included, is rebuilt on each
' call.
Namespace Mapping
'''<summary>Mapping definition class for entity FoodDistributionItem.</summary>
Public Class FoodDistributionItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    '''<summary>
    ''' Returns the field mappings for entity FoodDistributionItem
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim generator As DRALENIA.BPDS.ValueGenerator

        mappings = New DRALENIA.BPDS.DataAccess.FieldMappings

        generator = New DRALENIA.BPDS.ValueGenerator
        generator.By = DRALENIA.BPDS.ValueGenerator.Method.StoredProc
        generator.Function = "GetNextValue"
        generator.Parameters.Add("Keycode", "FOODDISTRIBUTIONITEM")
        ' Identity.Name is read when GetMappings runs, so the user passed is whoever is on the
        ' calling thread at that moment; a caller that keeps the returned mappings keeps that
        ' user's name. Thread.CurrentPrincipal must be set, because its Identity is dereferenced
        ' directly.
        generator.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
        ' The same name is set as OutputPropertyName below, so keep the two in step if either is
        ' renamed.
        generator.Parameters.Add("DISTRIBUTIONITEMID", "")
        generator.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
        generator.OutputPropertyName = "DISTRIBUTIONITEMID"

        With mappings

            .TableName = "FOODDISTRIBUTIONITEM"

            ' Passing the generator in place of a FieldTypeEnum is what ties this field to the
            ' insert-time GetNextValue call. It is also the only numeric field here declared with
            ' length 10 instead of 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 10, generator))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 60))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsActive", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.YesNo, 1))
            ' BaseFoodCategoryId uses the constructor overload that takes no length argument.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodCategoryCd", "FOODCATEGORYCD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodSubcategoryCd", "FOODSUBCATEGORYCD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EBTCatSubCatUnitConversion", "EBTCATSUBCATUNITCONVERSION", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            ' The create pair is tagged InsertOnly and InsertOnlyDtTm, and the modify pair below
            ' is tagged UpdateOnly and UpdateOnlyDtTm, so the tag names which operation each pair
            ' belongs to.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnlyDtTm))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnlyDtTm))
            ' These Boolean flags use DataType.YesNo, as IsActive does, rather than the
            ' one-character Text used for Booleans in the view-based mappings.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsIncludeInInventoryAudit", "IncludeInInventoryAudit", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.YesNo, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AllowDirectShip", "AllowDirectShip", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.YesNo, 1))
            ' Each price is a Decimal property declared with DataType.NumberLong and tagged Key,
            ' the same pattern used for EBTCatSubCatUnitConversion.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DSPrice", "DSPrice", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AllowServiceSiteRedemption", "AllowServiceSiteRedemption", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.YesNo, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteRedemptionPrice", "ServiceSiteRedemptionPrice", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))

        End With

        Return mappings

    End Function

End Class
End Namespace 'WIC.FoodInstruments.Mapping
