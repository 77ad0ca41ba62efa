' Builds the field map for V_VOUCHER_BATCH_VOUCHERS, pairing each reconciliation id with its batch
' id and giving serial number, state WIC id, participant and the presentment and paid amounts. No
' column is flagged as key and no generator is attached.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherBatchVoucherMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "V_VOUCHER_BATCH_VOUCHERS"

        With fmMap
            .TableName = sTablename
            .Add(New FieldMapping("VoucherReconciliationID", "VOUCHERRECONCILIATIONID", False, "Int32", DataType.int32))
            .Add(New FieldMapping("VoucherBatchID", "VOUCHERBATCHID", False, "Int32", DataType.int32))
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.varChar, 8))
            .Add(New FieldMapping("StateWicID", "STATEWICID", False, "String", DataType.varChar, 8))
            ' Unlike every other entry, this column name is written in mixed case as Participant
            ' rather than upper case.
            .Add(New FieldMapping("Participant", "Participant", False, "String", DataType.varChar, 50))
            .Add(New FieldMapping("PresentmentAmt", "PRESENTMENTAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
            .Add(New FieldMapping("PaidAmt", "PAIDAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
        End With

        Return fmMap
    End Function
End Class
End Namespace
