' Maps FOODPACKAGE header rows: a generated FoodPackageId, a 30-character description,
' one-character status and age-category codes, and the audit columns. The ValueGenerator built in
' GetMappings calls GetNextValue with Keycode FOODPACKAGE on add. FoodPackageItemMapping and
' FoodPackageBaseFoodCategoryMapping each also declare an Int FOODPACKAGEID column.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPackageMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            Dim gen As ValueGenerator

            ' A fresh generator is built on each call, and ModifyUserId is taken from
            ' Thread.CurrentPrincipal at that moment. The empty FOODPACKAGEID parameter shares its
            ' name with OutputPropertyName.
            gen = New ValueGenerator
            gen.By = ValueGenerator.Method.Function
            gen.Function = "GetNextValue"
            gen.Parameters.Add("Keycode", "FOODPACKAGE")
            gen.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            gen.Parameters.Add("FOODPACKAGEID", "")
            gen.On = ValueGenerator.Mode.AddNew
            gen.OutputPropertyName = "FOODPACKAGEID"

            With mappings
                .TableName = "FOODPACKAGE"
                .Add(New FieldMapping("FoodPackageId", "FOODPACKAGEID", True, "Int32", DataType.Int, 0, gen))
                ' DESCRIPTION is 30 characters here, against 60 for the DESCRIPTION column in
                ' FoodItemMapping.
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.Char, 30))
                ' WICSTATUS is Char 1 here, while FoodPrescriptionMapping declares its WICSTATUS
                ' as VarChar 1.
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.Char, 1))
                .Add(New FieldMapping("AgeCategoryId", "AGECATEGORYID", False, "String", DataType.Char, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
