' Maps one vendor's monthly redemption totals onto the REDEMPTIONHISTORY table: a count and an
' amount of redeemed food instruments, both tagged Nullable, plus the update code and the audit
' columns. VENDORID and MONTHOFREDEMPTION are the two columns passed True in the third argument,
' so a row is flagged by the vendor together with the month.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class RedemptionHistoryItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "REDEMPTIONHISTORY"
                .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
                ' The month is held as a six-character string rather than a date, the same width
                ' as VENDORID; RedemptionHistoryListItemMapping reads this column from its own
                ' source as MonthOfRedemption.
                .Add(New FieldMapping("MonthYearOfRedemption", "MONTHOFREDEMPTION", True, "String", DataType.String, 6))
                .Add(New FieldMapping("FoodInstrumentsRedeemedCount", "NUMFIREDEEMED", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("FoodInstrumentsRedeemedAmount", "AMOUNTOFFIREDEEMED", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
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
