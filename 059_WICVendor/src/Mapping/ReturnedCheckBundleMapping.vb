' Maps a returned bundle onto RETURNEDFIBUNDLE: the vendor, the date the bundle was received, a
' one-character update code and the audit columns. RETURNEDFIBUNDLEID is the only column passed
' True in the third argument, and it is tagged Nullable.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping

    Public Class ReturnedCheckBundleMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "RETURNEDFIBUNDLE"
                .Add(New FieldMapping("ReturnedFIBundleId", "RETURNEDFIBUNDLEID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                ' ReceivedDate is the only mapping in this file built without a size argument, so
                ' it goes through the five-argument FieldMapping overload.
                .Add(New FieldMapping("ReceivedDate", "RECEIVEDDATE", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return mappings
        End Function

    End Class

End Namespace
