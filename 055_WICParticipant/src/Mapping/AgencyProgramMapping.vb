' Builds the field layout for the AGENCYPROGRAM table and attaches a ValueGenerator to the
' AGENCYPROGRAMID key. The generator is set up with Method.Database, the function name
' GetNextValue and Mode.Insert. It is created fresh inside each GetMappings call, so the user name
' it carries is taken from the current principal at the moment the mappings are built.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
Public Class AgencyProgramMapping
    Inherits MappingBase

    Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        ' The generator's parameters pass the key code AGENCYPROGRAM, the modifying user and an
        ' empty AGENCYPROGRAMID entry. OutputPropertyName names AGENCYPROGRAMID as the target for
        ' the result.
        Dim agencyProgramIdValueGen As New ValueGenerator
        agencyProgramIdValueGen.By = DRALENIA.BPDS.ValueGenerator.Method.Database
        agencyProgramIdValueGen.Function = "GetNextValue"
        agencyProgramIdValueGen.Parameters.Add("KeyCode", "AGENCYPROGRAM")
        ' Thread.CurrentPrincipal is read here, so the user name is fixed when GetMappings runs,
        ' not when a later insert happens.
        agencyProgramIdValueGen.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
        agencyProgramIdValueGen.Parameters.Add("AGENCYPROGRAMID", "")
        agencyProgramIdValueGen.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
        agencyProgramIdValueGen.OutputPropertyName = "AGENCYPROGRAMID"
        With mappings
            .TableName = "AGENCYPROGRAM"
            ' The key entry takes the generator as its last argument in place of a FieldTypeEnum
            ' and passes Nothing for length.
            .Add(New FieldMapping("ProgramId", "AGENCYPROGRAMID", True, "Int32", DataType.Int, Nothing, agencyProgramIdValueGen))
            .Add(New FieldMapping("ProgramName", "NAME", False, "String", DataType.VarChar, 80))
            .Add(New FieldMapping("StateProgramId", "STATEPROGRAMID", False, "Int32", DataType.Int, , FieldMapping.FieldTypeEnum.Key))
            .Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Int, , FieldMapping.FieldTypeEnum.Key))
            .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.VarChar, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings

    End Function

End Class
End Namespace
