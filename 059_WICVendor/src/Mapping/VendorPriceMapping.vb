' Maps the VENDORPRICE table to per-item vendor price properties. GetMappings builds a new
' FieldMappings on each call, sets the table name and adds ten mappings. Three of them, starting
' with the first, are flagged True. The rest hold the price, two one-character flags and four user
' and timestamp fields tagged with FieldTypeEnum values.
Namespace Mapping
    Public Class VendorPriceMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
            With fms
                .TableName = "VENDORPRICE"
                ' VendorId, PriceListDate and DistributionItemId are passed True, one more field
                ' than VendorPriceListMapping. That mapping shares the first two, with the same
                ' column names, types and widths.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PriceListDate", "PRICELISTDATE", True, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorPrice", "VENDORPRICE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                ' IsIncludedInAvg is typed Boolean over a one-character Char column, while
                ' CurrentPrice, also one character wide, stays a String.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsIncludedInAvg", "INCLUDEINAVG", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Char, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CurrentPrice", "CURRENTPRICE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 1))
                ' These four fields repeat the columns, widths and FieldTypeEnum values used in
                ' VendorPriceListMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateField))
            End With
            Return fms
        End Function
    End Class
End Namespace
