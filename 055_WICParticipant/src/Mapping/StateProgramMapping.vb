' Maps state programs to the STATEPROGRAM table and gives new rows their key through a
' ValueGenerator. GetMappings sets the generator to call GetNextValue on insert with the key code
' STATEPROGRAM and names STATEPROGRAMID as its output. It then attaches the generator to the
' ProgramId mapping ahead of the data and audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StateProgramMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        Dim valueGenerator As New ValueGenerator
        With valueGenerator
            .By = ValueGenerator.Method.Function_Call
            .Function = "GetNextValue"

            .Parameters.Add("KeyCode", "STATEPROGRAM")
            ' The user name comes from the current thread's principal when GetMappings runs. A map
            ' built under one identity therefore keeps that name for as long as it is reused.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("STATEPROGRAMID", String.Empty)
            .On = ValueGenerator.Mode.Insert
            .OutputPropertyName = "STATEPROGRAMID"
        End With

        With map
            .TableName = "STATEPROGRAM"
            .Add(New FieldMapping("ProgramId", "STATEPROGRAMID", True, "Int32", DataType.Int32, 0, valueGenerator))
            .Add(New FieldMapping("ProgramName", "NAME", False, "String", DataType.String, 80))
            ' SortValue is marked Not_Updated, while NAME and ACTIVE are not.
            .Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("Active", "ACTIVE", False, "String", DataType.String, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
        End With

        Return map
    End Function

End Class
End Namespace
