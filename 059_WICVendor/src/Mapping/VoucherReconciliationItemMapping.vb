' Builds the field map for VOUCHERRECONCILIATIONITEM, where each row holds the allowed quantity
' and amount for one reconciliation id and distribution item id, plus create and modify audit
' columns. Both id columns are flagged as key and neither has a generator, so both values come
' from the caller rather than from GetNextValue.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherReconciliationItemMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "VOUCHERRECONCILIATIONITEM"

        With fmMap
            .TableName = sTablename
            'all table key columns need to be in here - the insert statement building functions all assume a single key field
            .Add(New FieldMapping("VoucherReconciliationID", "VOUCHERRECONCILIATIONID", True, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("DistributionItemID", "DISTRIBUTIONITEMID", True, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("ItemQuantityAllowed", "ITEMQUANTITYALLOWED", False, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("AmtAllowed", "AMTALLOWED", False, "Decimal", DataType.int32, 0))
            ' Audit columns carry FieldTypeEnum tags instead of generators; the two date
            ' properties map to CREATEDTTM and MODIFYDTTM.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return fmMap
    End Function
End Class
End Namespace
