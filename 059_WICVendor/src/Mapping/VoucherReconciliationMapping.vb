' Builds the field map for VOUCHERRECONCILIATION, whose rows carry batch id, program and
' delivery-system codes, serial number, presentment and paid amounts, reconciled and redeemed
' dates, reject flags and audit columns. The id is the only key and gets a generator that calls
' GetNextValue with the VoucherReconciliation keycode on insert. The item and rejection maps key
' on the same VOUCHERRECONCILIATIONID column.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class VoucherReconciliationMapping
    Inherits MappingBase

    Public Shared Overloads Function GetMappings() As FieldMappings
        Dim fmMap As New FieldMappings
        Const sTablename = "VOUCHERRECONCILIATION"
        Dim GeneratorUtility As DRALENIA.BPDS.ValueGenerator
        GeneratorUtility = New DRALENIA.BPDS.ValueGenerator
        With GeneratorUtility
            .By = DRALENIA.BPDS.ValueGenerator.Method.ByFunction
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "VoucherReconciliation")
            ' The modifying user comes from the thread's current principal at the moment this
            ' method runs; since the generator is rebuilt on each call, each call captures whoever
            ' is current then.
            .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("VOUCHERRECONCILIATIONID", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "VOUCHERRECONCILIATIONID"
        End With

        With fmMap
            .TableName = sTablename

            'all table key columns need to be in here - the insert statement building functions all assume a single key field
            .Add(New FieldMapping("VoucherReconciliationID", "VOUCHERRECONCILIATIONID", True, "Int32", DataType.int32, 0, GeneratorUtility))
            .Add(New FieldMapping("VoucherBatchID", "VOUCHERBATCHID", False, "Int32", DataType.int32, 0))
            ' ProgramCode, DeliverySystemType, HasRejectReasons and RejectVoucher are all
            ' one-character text columns, so each holds a single code or flag character.
            .Add(New FieldMapping("ProgramCode", "PROGRAMCODE", False, "String", DataType.varChar, 1))
            .Add(New FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, "String", DataType.varChar, 1))
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.varChar, 8))

            .Add(New FieldMapping("PresentmentAmt", "PRESENTMENTAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
            .Add(New FieldMapping("ReconciledDate", "RECONCILEDDATE", False, "Date", DataType.datetime, 0))
            .Add(New FieldMapping("RedeemedDate", "REDEEMEDDATE", False, "Date", DataType.datetime, 0))
            .Add(New FieldMapping("PaidAmt", "PAIDAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
            .Add(New FieldMapping("HasRejectReasons", "HASREJECTREASONS", False, "String", DataType.varChar, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
            .Add(New FieldMapping("RejectVoucher", "REJECTVOUCHER", False, "String", DataType.varChar, 1))
        End With

        Return fmMap
    End Function
End Class
End Namespace
