' Lists the fields of the MIMETO_DownloadSettings table: GetMappings builds a fresh FieldMappings,
' sets its TableName and adds the key, the description, two history counts, five Download fields,
' the Active flag and four audit fields, in that order. The audit fields are tagged Create,
' DateCreated, Update and AuditDate respectively.
Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class MIMETO_DownloadSettingsMapping
        Inherits MappingBase


        Public Shared Function GetMappings() As FieldMappings

            Dim fms As New FieldMappings

            With fms
                .TableName = "MIMETO_DownloadSettings"
                ' DownloadSettingsID is the only entry in these mappings tagged Identity;
                ' MIMETO_ClinicDownloadSettingsMapping passes its key True with no tag.
                .Add(New FieldMapping("DownloadSettingsID", "DownloadSettingsID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Identity))
                .Add(New FieldMapping("Description", "Description", False, "String", DataType.[String], 100))
                .Add(New FieldMapping("CertHistNum", "CertHistNum", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("BenefitHistNum", "BenefitHistNum", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("DownloadAlertData", "DownloadAlertData", False, "String", DataType.[String], 1))
                .Add(New FieldMapping("DownloadHouseholdHistoryData", "DownloadHouseholdHistoryData", False, "String", DataType.[String], 1))
                .Add(New FieldMapping("DownloadTransferHistoryData", "DownloadTransferHistoryData", False, "String", DataType.[String], 1))
                ' The three String Download fields are sized 1, and these two DownloadImages
                ' fields are Int32 yet also pass 1 as size, where every other Int32 entry passes
                ' 0.
                .Add(New FieldMapping("DownloadImagesSelectedClinic", "DownloadImagesSelectedClinic", False, "Int32", DataType.Int32, 1))
                .Add(New FieldMapping("DownloadImagesSkeletonClinic", "DownloadImagesSkeletonClinic", False, "Int32", DataType.Int32, 1))
                .Add(New FieldMapping("Active", "Active", False, "String", DataType.[String], 1))
                ' Column names are uppercase from here on. Property names use "Id", while the
                ' MIMETO_ClinicDownloadSettings class uses "ID".
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.[String], 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateCreated))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.[String], 20, FieldMapping.FieldTypeEnum.Update))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditDate))
            End With

            'make sure to return your fieldmappings object
            Return fms
        End Function
    End Class
End Namespace
