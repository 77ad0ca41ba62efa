Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            Dim gen As ValueGenerator

            ' The generator is set up before the With block because the FoodItemId entry takes it
            ' as its last constructor argument, and it is attached to that entry alone.
            gen = New ValueGenerator
            gen.By = ValueGenerator.Method.Function
            gen.Function = "GetNextValue"
            gen.Parameters.Add("Keycode", "FOODITEM")
            ' This is read when GetMappings runs, so GetNextValue receives the name of the
            ' thread's principal as it was when the list was built. If a caller holds the returned
            ' list and reuses it, that name does not follow later users.
            gen.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            ' This parameter is passed empty, under the same name that OutputPropertyName is set
            ' to below.
            gen.Parameters.Add("FOODITEMID", "")
            ' The generator runs in Mode.AddNew. OutputPropertyName uses the upper-case column
            ' spelling rather than the FoodItemId property name.
            gen.On = ValueGenerator.Mode.AddNew
            gen.OutputPropertyName = "FOODITEMID"

            With mappings
                .TableName = "FOODITEM"
                ' This is the only entry flagged True in the third argument, and the only one
                ' given the generator.
                .Add(New FieldMapping("FoodItemId", "FOODITEMID", True, "Int32", DataType.Int, 0, gen))
                ' This is a one-character code, and FoodPackageItemMapping and
                ' FoodPackageBaseFoodCategoryMapping declare BASEFOODCATEGORYID with the same Char
                ' 1 shape, so the three must change together.
                .Add(New FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DataType.Char, 1))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.Char, 60))
                ' Every Boolean property in this table is paired with a one-character Char column,
                ' not a bit type.
                .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.Char, 1))
                ' Every Int and DateTime entry is given length 0, and only Char columns carry a
                ' real length.
                .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("IsPack", "ISPACK", False, "Boolean", DataType.Char, 1))
                .Add(New FieldMapping("NumberInPack", "NUMBERINPACK", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("UnitOfMeasure", "UNITOFMEASURE", False, "String", DataType.Char, 3))
                ' The property name differs from the column name CONTAINERFORMULATIONUNITS, and
                ' the property is declared Decimal while the column is given as DataType.Int.
                .Add(New FieldMapping("ContainerUnitOfMeasureQuantity", "CONTAINERFORMULATIONUNITS", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("FormulaYield", "FORMULAYIELD", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("DistributionRuleCode", "DISTRIBUTIONRULE", False, "String", DataType.Char, 1))
                .Add(New FieldMapping("CheckNumber", "CHECKNUMBER", False, "String", DataType.Char, 10))
                .Add(New FieldMapping("RebateContractCode", "REBATECONTRACT", False, "String", DataType.Char, 1))
                .Add(New FieldMapping("CanBeProrated", "PRORATE", False, "Boolean", DataType.Char, 1))
                ' This column name and the next two are spelled in mixed case, unlike most of the
                ' table, and must be kept exactly as written. MinimumProrationQty is typed String
                ' against an Int column.
                .Add(New FieldMapping("UseMinimumProrationQty", "MinimumProrateQtyEnabled", False, "Boolean", DataType.Char, 1))
                .Add(New FieldMapping("MinimumProrationQty", "MinimumProrateQty", False, "String", DataType.Int, 0))
                .Add(New FieldMapping("ProrationRule", "ProrationRule", False, "String", DataType.Char, 1))
                .Add(New FieldMapping("RequiresMedicalRx", "REQUIRESMEDICALRX", False, "Boolean", DataType.Char, 1))
                .Add(New FieldMapping("MilkSubstitutionType", "MILKSUBSTITUTIONTYPE", False, "String", DataType.Char, 2))
                .Add(New FieldMapping("IsEnhancedBreastfeedingOnly", "ISENHBFONLY", False, "Boolean", DataType.Char, 1))
                .Add(New FieldMapping("SortOrder", "SortOrder", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                ' The last four entries are the audit columns, tagged Create, CreateDate, Modify
                ' and ModifyDate, and every mapping in this folder ends with the same four.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function


    End Class
End Namespace
