' Builds the field map for V_VOUCHER_RECONCILIATION, giving for each serial number and
' distribution item the allowed quantity and allowed amount. No column is flagged as key, and the
' integer entries pass no size.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherReconciliationViewItemMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "V_VOUCHER_RECONCILIATION"

        With fmMap
            .TableName = sTablename
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.varChar, 8))
            .Add(New FieldMapping("DistributionItemID", "DISTRIBUTIONITEMID", False, "Int32", DataType.int32))
            .Add(New FieldMapping("ItemQuantityAllowed", "ITEMQUANTITYALLOWED", False, "Int32", DataType.int32))
            .Add(New FieldMapping("AmtAllowed", "AMTALLOWED", False, "Int32", DataType.int32))
        End With

        Return fmMap
    End Function
End Class
End Namespace
