' Maps the V_VENDOR_BILLING_STMT_REPORTITEMS view to report item properties, where each property
' name is its column name in mixed case. Every field has the third argument False, unlike the key
' fields in the table mappings, and no field carries a FieldTypeEnum role.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Namespace Mapping
Public Class VendorBillingStmtListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "V_VENDOR_BILLING_STMT_REPORTITEMS"

            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("PhysicalStateCd", "PHYSICALSTATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.String, 9))
            .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.String, 10))
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.String, 8))
            ' These two count and ID fields pair an "Int32" property type with DataType.Decimal,
            ' the same pairing the other mappings use for numeric IDs. Here the length argument is
            ' 0 for every numeric and date field.
            .Add(New FieldMapping("VoucherBatchId", "VOUCHERBATCHID", False, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("NumberVouchers", "NUMBERVOUCHERS", False, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("RejectVoucher", "REJECTVOUCHER", False, "String", DataType.String, 1))
            .Add(New FieldMapping("PresentmentAmt", "PRESENTMENTAMT", False, "Decimal", DataType.Decimal, 0))
            .Add(New FieldMapping("PaidAmt", "PAIDAMT", False, "Decimal", DataType.Decimal, 0))
            ' DATEOPENED is the only date in this view. Like the other dates, it pairs the "Date"
            ' type name with DataType.DateTime.
            .Add(New FieldMapping("DateOpened", "DATEOPENED", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("RejectionCode", "REJECTIONCODE", False, "String", DataType.String, 2))

            ' The two totals and the 135-character RejectionReason are set apart by a blank line.
            ' They are mapped the same way as the fields above, with the third argument False.
            .Add(New FieldMapping("TotalPresentmentAmt", "TOTALPRESENTMENTAMT", False, "Decimal", DataType.Decimal, 0))
            .Add(New FieldMapping("TotalPaidAmt", "TOTALPAIDAMT", False, "Decimal", DataType.Decimal, 0))
            .Add(New FieldMapping("RejectionReason", "REJECTIONREASON", False, "String", DataType.String, 135))

        End With

        Return mapping
    End Function

End Class
End Namespace
