' Maps a resolved complaint onto RESOLVEDCOMPLAINT: the vendor, the resolution date, a
' one-character update code and the audit columns. RESOLVEDCOMPLAINTID is the only column passed
' True in the third argument. The ModifyDate mapping is added before UpdateRecord and the user
' columns rather than last, so the order of entries in the returned FieldMappings differs from the
' other mappings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class ResolvedComplaintMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "RESOLVEDCOMPLAINT"
                .Add(New FieldMapping("ResolvedComplaintId", "RESOLVEDCOMPLAINTID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("ResolvedDate", "RESOLVEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                ' Exposed as UpdateRecord, a String, whereas several other mappings call the same
                ' column UpdateRecordCode.
                .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
            End With
            Return mappings
        End Function

    End Class

End Namespace
