' Builds the field layout for the AGENCYPROGRAMORGANIZATION table, pairing an integer program id
' with an integer organization id plus create/modify audit columns. Each call returns a new
' FieldMappings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
Public Class AgencyProgramOrganizationMapping
    Inherits MappingBase

    Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "AGENCYPROGRAMORGANIZATION"
            ' Both ids carry FieldTypeEnum.Key with the length left at its optional default, and
            ' only the program id passes True as the third argument. ProgramId matches the
            ' property name AgencyProgramMapping uses for the same column.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "AGENCYPROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OrganizationId", "ORGANIZATIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings

    End Function

End Class
End Namespace
