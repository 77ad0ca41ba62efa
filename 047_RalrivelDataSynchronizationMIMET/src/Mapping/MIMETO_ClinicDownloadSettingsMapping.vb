' Maps MIMETO_ClinicDownloadSettings objects to the table of the same name; GetMappings returns a
' new FieldMappings each call. Each entry's first argument matches a property of that class and
' the second is the column, so CreateDate and ModifyDate are stored in CreateDtTm and ModifyDtTm.
Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class MIMETO_ClinicDownloadSettingsMapping
        Inherits MappingBase


        Public Shared Function GetMappings() As FieldMappings

            Dim fms As New FieldMappings

            With fms
                .TableName = "MIMETO_ClinicDownloadSettings"
                .Add(New FieldMapping("ClinicDownloadSettingsID", "ClinicDownloadSettingsID", True, "Int32", DataType.Int32, 0))
                ' MimetoClinicID is the only entry with an empty type-name argument; its size is
                ' 25.
                .Add(New FieldMapping("MimetoClinicID", "MimetoClinicID", False, "", DataType.[String], 25))
                .Add(New FieldMapping("DownloadSettingsID", "DownloadSettingsID", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("CreateUserID", "CreateUserID", False, "String", DataType.[String], 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CreateDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateCreated))
                .Add(New FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DataType.[String], 20, FieldMapping.FieldTypeEnum.Update))
                .Add(New FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditDate))
            End With

            'make sure to return your fieldmappings object
            Return fms
        End Function
    End Class
End Namespace
