' Maps the VENDORPRICELIST table to vendor price-list properties, pairing VendorId and
' PriceListDate with four user and timestamp fields. GetMappings returns a new FieldMappings on
' every call, filled in the order shown.
Namespace Mapping
    Public Class VendorPriceListMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
            With fms
                .TableName = "VENDORPRICELIST"
                ' VendorId and PriceListDate are the only fields passed True as the third
                ' argument. UserId and the four fields below pass False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PriceListDate", "PRICELISTDATE", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserId", "USERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20))
                ' Each of the four fields from here on carries its own FieldTypeEnum: CreateField
                ' and ModifyField on 20-character user ids, and CreateDateField and
                ' ModifyDateField on the DTTM columns CREATEDTTM and MODIFYDTTM.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateField))
            End With
            Return fms
        End Function
    End Class
End Namespace
