' Builds the field layout for the AGENCYPROGRAMLOCATION table: an integer agency program id, a
' three-character agency id and create/modify audit columns, returned as a new FieldMappings on
' each call.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
Public Class AgencyProgramLocationMapping
    Inherits MappingBase

    Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "AGENCYPROGRAMLOCATION"
            ' The program column is named AgencyProgramId here, while AgencyProgramMapping and the
            ' list-item mapping call the same AGENCYPROGRAMID column ProgramId.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyProgramId", "AGENCYPROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            ' Short and fully qualified type names both resolve to DRALENIA.BPDS.DataAccess
            ' through the Imports above.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings

    End Function

End Class
End Namespace
