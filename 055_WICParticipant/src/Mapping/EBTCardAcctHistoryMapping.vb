' Maps EBTCardAcctHistory properties to the EBTCARDACCTHISTORY table. Three columns form the key:
' the history id, the card PAN number and the account id. The status, status date and audit
' columns match EBTCardAccountMapping, and a fresh FieldMappings is returned on every call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS

Namespace Mapping

    Public Class EBTCardAcctHistoryMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim MyMappings As FieldMappings
            MyMappings = New FieldMappings

            With MyMappings
                .TableName = "EBTCARDACCTHISTORY"
                ' The history id is a key with no generator. Its "Decimal" type name pairs with
                ' DataType.Int32 and the RefUpdate tag, the same pattern as the EBACCOUNTID row
                ' below.
                .Add(New FieldMapping("EBTCardAcctHistoryId", "EBTCARDACCTHISTORYID", True, "Decimal", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                .Add(New FieldMapping("EBTCardPanNbr", "EBTCARDPANNBR", True, "String", DataType.String, 20))
                .Add(New FieldMapping("EBAccountId", "EBACCOUNTID", True, "Decimal", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                ' The status code is 1 character and the status reason 2, the same widths as in
                ' EBTCARDACCT.
                .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("StatusDate", "STATUSDTTM", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("StatusReason", "STATUSREASON", False, "String", DataType.String, 2))
                ' The four audit columns carry the same tags as in the other mappings.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserAdd))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeAdd))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserUpdate))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeUpdate))
            End With

            Return MyMappings
        End Function
    End Class

End Namespace
