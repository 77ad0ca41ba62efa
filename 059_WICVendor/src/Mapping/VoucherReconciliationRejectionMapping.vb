' Builds the field map for VOUCHERRECONCILIATIONREJECTION, where the reconciliation id, the
' rejection date and a two-character rejection code are all flagged as key together. No generator
' is attached, so all three come from the caller, and one reconciliation can hold several rows
' that differ in date or code. Create and modify audit columns follow, tagged with FieldTypeEnum
' values.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherReconciliationRejectionMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "VOUCHERRECONCILIATIONREJECTION"


        With fmMap
            .TableName = sTablename
            'all table key columns need to be in here - the insert statement building functions all assume a single key field
            .Add(New FieldMapping("VoucherReconciliationID", "VOUCHERRECONCILIATIONID", True, "Int32", DataType.int32, 0))
            .Add(New FieldMapping("RejectionDate", "REJECTIONDATE", True, "Date", DataType.datetime, 0))
            .Add(New FieldMapping("RejectionCode", "REJECTIONCODE", True, "String", DataType.varChar, 2))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return fmMap
    End Function
End Class
End Namespace
