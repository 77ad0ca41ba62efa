' Maps immunization series properties to the IMMUNIZATIONSERIES table, with SeriesId as the only
' True-flagged entry and the usual four audit entries. No generator is attached, so this map
' produces no SeriesId value on insert.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

Public Class ImmunizationSeriesItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim seriesMappings As New FieldMappings
        With seriesMappings
            .TableName = "IMMUNIZATIONSERIES"
            ' The 15-character length here matches the SeriesId entry in the dose mapping, so the
            ' two lengths should be changed together.
            .Add(New FieldMapping("SeriesId", "SERIESID", True, "String", 16, 15))
            .Add(New FieldMapping("FamilyId", "FAMILYID", , "String", 16, 5))
            .Add(New FieldMapping("Name", "NAME", , "String", 16, 50))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return seriesMappings
    End Function
End Class
End Namespace
