' Maps food instrument types onto FOODINSTRUMENTTYPE: a five-character code, the Lowvar flag and
' the four audit columns. The code is the only entry flagged True and, on insert, is filled by the
' GetNextFoodInstrumentTypeId stored procedure, which also receives the machine id read when
' GetMappings is called.
Imports DRALENIA

Namespace Mapping
Public Class FoodInstrumentTypeMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings
        Dim foodInstrumentTypeIdGenerator As New BPDS.ValueGenerator

        ' Create value generter for is primary key
        foodInstrumentTypeIdGenerator.By = BPDS.ValueGenerator.Method.StoredProcedure
        foodInstrumentTypeIdGenerator.Function = "GetNextFoodInstrumentTypeId"
        foodInstrumentTypeIdGenerator.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
        ' This parameter shares its name with OutputPropertyName, the name under which the new
        ' code comes back.
        foodInstrumentTypeIdGenerator.Parameters.Add("FoodInstrumentType", "")
        foodInstrumentTypeIdGenerator.On = BPDS.ValueGenerator.Mode.Insert
        foodInstrumentTypeIdGenerator.OutputPropertyName = "FoodInstrumentType"

        With mappings
            .TableName = "FOODINSTRUMENTTYPE"
            ' Unlike the integer keys of the set and signature mappings, this generated key is a
            ' VarChar of length 5, so the procedure's result is held as text of up to five
            ' characters.
            .Add(New BPDS.DataAccess.FieldMapping("FoodInstrumentTypeCode", "FOODINSTRUMENTTYPE", True, "String", BPDS.DataAccess.DataType.VarChar, 5, foodInstrumentTypeIdGenerator))
            ' Lowvar is a Boolean kept in a one-character column, so the mapping layer converts it
            ' in both directions.
            .Add(New BPDS.DataAccess.FieldMapping("Lowvar", "LOWVAR", False, "Boolean", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))
        End With

        Return mappings
    End Function

End Class
End Namespace
