' Maps a received vendor application onto the APPLICATIONRECEIVED table. It covers the postmark or
' fax date, the received and action dates, completion and undeliverable flags with their
' two-character reason codes, free-text notes and the audit columns. Only APPLICATIONRECEIVEDID is
' passed True in the third argument. Unlike most Decimal identifiers in these mappings, it has
' size 9 and no Nullable tag.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class ReceivedApplicationMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "APPLICATIONRECEIVED"
                .Add(New FieldMapping("ApplicationReceivedId", "APPLICATIONRECEIVEDID", True, "Int32", DataType.Decimal, 9))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("PostMarkFaxDate", "POSTMARKFAXDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ReceivedDate", "RECEIVEDDATE", False, "Date", DataType.DateTime, 0))
                ' Both flags are Boolean properties stored as one-character strings, whereas
                ' UPDATERECORD in this mapping stays a plain String.
                .Add(New FieldMapping("IsCompleted", "COMPLETED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsReturnedUndeliverable", "RETURNEDUNDELIVERABLE", False, "Boolean", DataType.String, 1))
                ' The two reason codes are separate two-character columns, one for a returned
                ' application and one for an incomplete one.
                .Add(New FieldMapping("ReturnedReasonCode", "RETURNEDREASON", False, "String", DataType.String, 2))
                .Add(New FieldMapping("ReasonIncompleteCode", "REASONINCOMPLETE", False, "String", DataType.String, 2))
                ' NOTES allows 4000 characters, the same size as NOTE in RescissionMapping.
                .Add(New FieldMapping("Notes", "NOTES", False, "String", DataType.String, 4000))
                .Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function

    End Class

End Namespace
