' Maps signature objects onto FOODINSTRUMENTESIGN: a key drawn from the
' GetNextFoodInstrumentSignatureId stored procedure on insert, the signing time, the signature
' data and the four audit columns. Each call builds new mapping and generator objects.
Imports DRALENIA

Namespace Mapping
Public Class FoodInstrumentSignatureMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings
        Dim ValueGeneratorFoodInstrumentSignatureId As New BPDS.ValueGenerator

        ' Create value generter for is primary key
        ValueGeneratorFoodInstrumentSignatureId.By = BPDS.ValueGenerator.Method.StoredProcedure
        ValueGeneratorFoodInstrumentSignatureId.Function = "GetNextFoodInstrumentSignatureId"
        ' The machine id is read when GetMappings runs and fixed into the generator's parameters.
        ValueGeneratorFoodInstrumentSignatureId.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
        ValueGeneratorFoodInstrumentSignatureId.Parameters.Add("FOODINSTRUMENTESIGNID", "")
        ValueGeneratorFoodInstrumentSignatureId.On = BPDS.ValueGenerator.Mode.Insert
        ' The generated value comes back under FOODINSTRUMENTESIGNID, the same name as the second
        ' parameter above.
        ValueGeneratorFoodInstrumentSignatureId.OutputPropertyName = "FOODINSTRUMENTESIGNID"

        With mappings
            .TableName = "FOODINSTRUMENTESIGN"
            .Add(New BPDS.DataAccess.FieldMapping("FoodInstrumentSignatureId", "FOODINSTRUMENTESIGNID", True, "Int32", BPDS.DataAccess.DataType.int, 0, ValueGeneratorFoodInstrumentSignatureId))
            ' This entry leaves out the length argument and uses the shorter FieldMapping
            ' overload.
            .Add(New BPDS.DataAccess.FieldMapping("SignedDttm", "SIGNEDDTTM", False, "Date", BPDS.DataAccess.DataType.datetime))
            ' 2147483647 is Int32.MaxValue, the largest length this argument can carry, so the
            ' mapping sets no smaller cap on the signature text.
            .Add(New BPDS.DataAccess.FieldMapping("SignatureData", "CSIGNATURE", False, "String", BPDS.DataAccess.DataType.VarChar, 2147483647))
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))
        End With

        Return mappings

    End Function

End Class
End Namespace
