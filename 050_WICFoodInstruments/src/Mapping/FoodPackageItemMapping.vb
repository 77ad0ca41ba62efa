' Maps FOODPACKAGEITEM rows, each linking a food package, a base food category and a food item
' with a suggested quantity. GetMappings builds a new ValueGenerator on each call and attaches it
' to FoodPackageItemId. On add, the key then comes from GetNextValue with Keycode FOODPACKAGEITEM,
' and the current principal's name is passed as ModifyUserId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPackageItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            Dim gen As ValueGenerator

            ' Set up like the FoodItem generator except for the Keycode and the FOODPACKAGEITEMID
            ' names. The user name is captured at the moment GetMappings runs, not when a row is
            ' saved.
            gen = New ValueGenerator
            gen.By = ValueGenerator.Method.Function
            gen.Function = "GetNextValue"
            gen.Parameters.Add("Keycode", "FOODPACKAGEITEM")
            gen.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            gen.Parameters.Add("FOODPACKAGEITEMID", "")
            gen.On = ValueGenerator.Mode.AddNew
            gen.OutputPropertyName = "FOODPACKAGEITEMID"

            With mappings
                .TableName = "FOODPACKAGEITEM"
                .Add(New FieldMapping("FoodPackageItemId", "FOODPACKAGEITEMID", True, "Int32", DataType.Int, 0, gen))
                ' Not flagged True and given no generator. Its Int type matches the generated
                ' FOODPACKAGEID in FoodPackageMapping.
                .Add(New FieldMapping("FoodPackageId", "FOODPACKAGEID", False, "Int32", DataType.Int, 0))
                .Add(New FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DataType.Char, 1))
                ' FoodItemId is tagged FieldTypeEnum.Data and has the same Int shape as the
                ' generated FOODITEMID in FoodItemMapping.
                .Add(New FieldMapping("FoodItemId", "FOODITEMID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                ' The property is declared Decimal while the column is given as DataType.Int.
                .Add(New FieldMapping("SuggestedQuantity", "SUGGESTEDQUANTITY", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Data))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
