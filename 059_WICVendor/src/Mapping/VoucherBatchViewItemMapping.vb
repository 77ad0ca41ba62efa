' Builds the field map for the V_VOUCHER_BATCH_VIEW source, listing batch id, vendor id, trade
' name, description and the opened, posted and closed dates. No column is flagged as key, no
' generator or audit tag is attached, and the integer and date entries pass no size at all.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherBatchViewItemMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "V_VOUCHER_BATCH_VIEW"

        With fmMap
            .TableName = sTablename
            .Add(New FieldMapping("VoucherBatchID", "VOUCHERBATCHID", False, "Int32", DataType.int32))
            .Add(New FieldMapping("VendorID", "VENDORID", False, "String", DataType.varChar, 6))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.varChar, 50))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.varChar, 135))
            .Add(New FieldMapping("DateOpened", "DATEOPENED", False, "Date", DataType.datetime))
            .Add(New FieldMapping("DatePosted", "DATEPOSTED", False, "Date", DataType.datetime))
            .Add(New FieldMapping("DateClosed", "DATECLOSED", False, "Date", DataType.datetime))
        End With

        Return fmMap
    End Function
End Class
End Namespace
