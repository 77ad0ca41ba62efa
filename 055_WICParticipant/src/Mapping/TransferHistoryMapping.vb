' Maps the TRANSFERHISTORY table, where each row holds from and to agency and clinic ids. Three
' columns carry True in the third argument, so a row is identified by the participant id together
' with the effective date and time.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class TransferHistoryMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "TRANSFERHISTORY"
            .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
            .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", True, "Date", DataType.DateTime))
            ' EffectiveTime is held as an eight-character string rather than a date, so callers
            ' supply it as text.
            .Add(New FieldMapping("EffectiveTime", "EFFECTIVETIME", True, "String", DataType.String, 8))
            .Add(New FieldMapping("FromAgencyId", "FROMAGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ToAgencyId", "TOAGENCYID", False, "String", DataType.String, 3))
            ' Clinic properties map to service site columns, so FromClinicId reads
            ' FROMSERVICESITEID.
            .Add(New FieldMapping("FromClinicId", "FROMSERVICESITEID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ToClinicId", "TOSERVICESITEID", False, "String", DataType.String, 3))
            ' These audit properties are named CreateUser and ModifyUser, without the Id suffix
            ' used in the other mappings.
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Created))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modified))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedOn))

        End With
        Return mappings
    End Function
End Class
End Namespace
