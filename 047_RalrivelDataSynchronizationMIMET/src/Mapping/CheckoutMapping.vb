' Builds the field list that ties checkout records to the Checkout table: GetMappings creates a
' new FieldMappings on each call, sets TableName and adds one FieldMapping per column. Every entry
' passes the same name as its first two arguments, and only ID passes True as the third.
Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class CheckoutMapping
        Inherits MappingBase


        Public Shared Function GetMappings() As FieldMappings

            Dim fms As New FieldMappings

            With fms
                .TableName = "Checkout"
                .Add(New FieldMapping("ID", "ID", True, "Int32", DataType.Int32, 0))
                ' String entries give 50 as their size argument; Int32 and Date entries give 0.
                .Add(New FieldMapping("MachineName", "MachineName", False, "String", DataType.[String], 50))
                .Add(New FieldMapping("CheckOutStart", "CheckOutStart", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("CheckOutFinish", "CheckOutFinish", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("CheckOutByAppUserID", "CheckOutByAppUserID", False, "String", DataType.[String], 50))
                .Add(New FieldMapping("CheckInStart", "CheckInStart", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("CheckInFinish", "CheckInFinish", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("CheckInByAppUserID", "CheckInByAppUserID", False, "String", DataType.[String], 50))
                .Add(New FieldMapping("CreatedDate", "CreatedDate", False, "Date", DataType.DateTime, 0))
                ' CreatedDate and CreatedByAppUserID carry no field type argument, unlike the
                ' create fields in the MIMETO_ClinicDownloadSettings mapping.
                .Add(New FieldMapping("CreatedByAppUserID", "CreatedByAppUserID", False, "String", DataType.[String], 50))
                ' ModifyDtTm is the only entry with a field type argument, AuditDate; the
                ' MIMETO_ClinicDownloadSettings mapping puts that tag on a ModifyDate property
                ' stored in a ModifyDtTm column, while here both names are ModifyDtTm.
                .Add(New FieldMapping("ModifyDtTm", "ModifyDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditDate))
                .Add(New FieldMapping("LastModifiedByAppUserID", "LastModifiedByAppUserID", False, "String", DataType.[String], 50))
            End With

            'make sure to return your fieldmappings object
            Return fms
        End Function
    End Class
End Namespace
