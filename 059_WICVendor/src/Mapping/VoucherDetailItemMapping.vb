' Builds the field map for V_VOUCHER_DETAIL, giving for each batch id and serial number a
' distribution item's quantity, description, maximum amount, and allowed quantity and amount.
' Nothing is flagged as key. The integer columns pass 0 as size, while the two amount columns pass
' Nothing with the DontCare type. Each call returns a new FieldMappings instance.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherDetailItemMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "V_VOUCHER_DETAIL"

        With fmMap
            .TableName = sTablename
            .Add(New FieldMapping("VoucherBatchId", "VOUCHERBATCHID", False, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.varChar, 8))
            .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", False, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.varChar, 60))
            .Add(New FieldMapping("MaxAmount", "MAXAMOUNT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
            .Add(New FieldMapping("AllowQuantity", "ALLOWQUANTITY", False, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("AllowAmount", "ALLOWAMOUNT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
        End With

        Return fmMap
    End Function
End Class
End Namespace
