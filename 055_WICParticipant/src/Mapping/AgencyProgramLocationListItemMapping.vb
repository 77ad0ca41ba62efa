' Builds the field layout for list rows from the V_AGENCYPROGRAM_LOCATION view. It combines the
' program columns (id, name, state program id, sort value, active flag) with AGENCYID and the
' create/modify audit columns, and returns a new FieldMappings on each call.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Namespace Mapping
Public Class AgencyProgramLocationListItemMapping
    Inherits MappingBase

    ''' <summary>
    ''' This file does not import DRALENIA.BPDS.DataAccess, so every DataAccess type is written with its
    ''' full name.
    ''' </summary>
    Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "V_AGENCYPROGRAM_LOCATION"
            ' AGENCYPROGRAMID is exposed as ProgramId, the same property name that
            ' AgencyProgramMapping uses, whereas AgencyProgramLocationMapping calls it
            ' AgencyProgramId, so code copying between these objects must account for the
            ' difference. The empty slot before FieldTypeEnum.Key leaves the length argument at
            ' its optional default, as on the other Int entries.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramId", "AGENCYPROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramName", "NAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 80))
            ' AgencyId uses the same column and the same length of 3 as in
            ' AgencyProgramLocationMapping.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateProgramId", "STATEPROGRAMID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SortValue", "SORTVALUE", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            ' IsActive is a Boolean property over a one-character VarChar column, the same pairing
            ' that AgencyProgramMapping uses.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsActive", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, Nothing, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTime, Nothing, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings

    End Function

End Class
End Namespace
