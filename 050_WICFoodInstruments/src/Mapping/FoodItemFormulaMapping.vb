' Maps a food item's formula details onto FOODITEMFORMULA: the item id, four one-character codes,
' a two-character source code and the audit columns. On insert the key comes from the GetNextValue
' stored procedure, which is given the key code FOODITEMFORMULA and the current user's name
' instead of a machine id.
Imports DRALENIA

Namespace Mapping
Public Class FoodItemFormulaMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings
        Dim ValueGeneratorFoodItemFormulaId As New BPDS.ValueGenerator

        ValueGeneratorFoodItemFormulaId.By = BPDS.ValueGenerator.Method.StoredProcedure
        ValueGeneratorFoodItemFormulaId.Function = "GetNextValue"
        ' The key code passed to GetNextValue is the same text as the table name below.
        ValueGeneratorFoodItemFormulaId.Parameters.Add("Keycode", "FOODITEMFORMULA")
        ' The user name is read from Thread.CurrentPrincipal when GetMappings runs, so it reflects
        ' the principal on the calling thread at that moment, not at the time of the later insert.
        ValueGeneratorFoodItemFormulaId.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
        ValueGeneratorFoodItemFormulaId.Parameters.Add("FOODITEMFORMULAID", "")
        ValueGeneratorFoodItemFormulaId.On = BPDS.ValueGenerator.Mode.Insert
        ' The generated id comes back under FOODITEMFORMULAID, the same name as the last parameter
        ' above.
        ValueGeneratorFoodItemFormulaId.OutputPropertyName = "FOODITEMFORMULAID"

        With mappings
            .TableName = "FOODITEMFORMULA"
            .Add(New BPDS.DataAccess.FieldMapping("FoodItemFormulaId", "FOODITEMFORMULAID", True, "Int32", BPDS.DataAccess.DataType.int, 0, ValueGeneratorFoodItemFormulaId))
            ' FoodItemId passes FieldTypeEnum.None explicitly, marking it as an ordinary data
            ' column with no audit role.
            .Add(New BPDS.DataAccess.FieldMapping("FoodItemId", "FOODITEMID", False, "Int32", BPDS.DataAccess.DataType.int, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.None))
            .Add(New BPDS.DataAccess.FieldMapping("FormulaType", "FORMULATYPE", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("FormulationBase", "FORMULATIONBASE", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("FormulationFormat", "FORMULATIONFORMAT", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("Classification", "CLASSIFICATION", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            ' The property is named SourceCode, but the column is SOURCECD.
            .Add(New BPDS.DataAccess.FieldMapping("SourceCode", "SOURCECD", False, "String", BPDS.DataAccess.DataType.VarChar, 2))
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))
        End With

        Return mappings
    End Function

End Class
End Namespace
