' Maps STATEPROGRAMORGANIZATION, which pairs a state program, by the same STATEPROGRAMID column as
' StateProgramMapping, with an organization id. A new FieldMappings is built per call with the two
' ids and the usual four audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StateProgramOrganizationMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "STATEPROGRAMORGANIZATION"
            ' Both ids are marked Not_Updated, yet only ProgramId is passed True as the third
            ' argument.
            .Add(New FieldMapping("ProgramId", "STATEPROGRAMID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("OrganizationId", "ORGANIZATIONID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
        End With

        Return map
    End Function

End Class
End Namespace
