' Maps the REBATEACCOUNTTRANSACTION table, with new transaction ids drawn from a generator keyed
' on RebateAccountTransaction. GetMappings configures the ValueGenerator first and hands it to the
' AccountTransactionId entry, then adds the remaining columns. Several of its text and date
' columns are explicitly given the Generic field type. Each call builds new objects and reads the
' current thread's user name at that time.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports System.Threading

Namespace Mapping
    Public Class RebateAccountTransactionMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings()

            Dim valueGenerator As ValueGenerator
            valueGenerator = New ValueGenerator()

            With valueGenerator
                .By = ValueGenerator.Method.Incremental
                .Function = "GetNextValue"
                ' The key code passed to GetNextValue is RebateAccountTransaction, where the
                ' journal mapping passes Journal.
                .Parameters.Add("Keycode", "RebateAccountTransaction")
                ' The user name is captured when the mappings are built, not when the insert runs.
                .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("ACCTTRANID", "") 'This parameter is required to return Account Transaction Id

                .On = ValueGenerator.Mode.Insert
                ' This name matches the empty ACCTTRANID parameter above and the column of the
                ' AccountTransactionId entry, so a rename should cover all three.
                .OutputPropertyName = "ACCTTRANID"
            End With

            With mappings
                .TableName = "REBATEACCOUNTTRANSACTION"
                .Add(New FieldMapping("AccountTransactionId", "ACCTTRANID", True, "Int32", DataType.Numeric, FieldMapping.Zero, valueGenerator))
                .Add(New FieldMapping("InvoiceId", "INVOICEID", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))


                ' Unlike the journal mappings, these text and date columns pass
                ' FieldMapping.FieldTypeEnum.Generic explicitly rather than omitting the field
                ' type.
                .Add(New FieldMapping("TransactionTypeCode", "TRANTYPECD", False, "String", DataType.Text, 1, FieldMapping.FieldTypeEnum.Generic))
                .Add(New FieldMapping("TransactionDate", "TRANDT", False, "Date", DataType.DateTime, FieldMapping.Zero, FieldMapping.FieldTypeEnum.Generic))

                .Add(New FieldMapping("TransactionAmount", "TRANAMT", False, "Decimal", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                ' Remarks allows up to 1000 characters. TransactionReference below allows 15,
                ' against 20 for the reference column in the journal entry mapping.
                .Add(New FieldMapping("Remarks", "REMARKS", False, "String", DataType.Text, 1000, FieldMapping.FieldTypeEnum.Generic))

                .Add(New FieldMapping("PrintedInvoiceId", "PRINTEDINVOICEID", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("TransactionReference", "TRANREFERENCE", False, "String", DataType.Text, 15, FieldMapping.FieldTypeEnum.Generic))

                ' The audit properties here are named CreateUserId and ModifyUserId, where the
                ' other table mappings use CreateUser and ModifyUser.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, FieldMapping.Zero, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, FieldMapping.Zero, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function

    End Class
End Namespace
