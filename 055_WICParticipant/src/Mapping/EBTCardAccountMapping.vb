' Maps EBTCardAccount properties to the EBTCARDACCT table, with the card PAN number and
' EBAccountId together as the key. A new FieldMappings is built on each call, and no column has a
' ValueGenerator, so both key values come from whatever sets the properties.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS


Namespace Mapping

    Public Class EBTCardAccountMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim MyMappings As FieldMappings
            MyMappings = New FieldMappings

            With MyMappings
                .TableName = "EBTCARDACCT"
                .Add(New FieldMapping("EBTCardPanNbr", "EBTCARDPANNBR", True, "String", DataType.String, 20))
                ' The type name "Decimal" matches the class property, but the DataType is Int32.
                ' The RefUpdate tag is the one used for EBTCARDACCTHISTORYID and this column in
                ' the other mappings.
                .Add(New FieldMapping("EBAccountId", "EBACCOUNTID", True, "Decimal", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                ' Status is capped at one character and StatusReason, two lines down, at two.
                .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("StatusDate", "STATUSDTTM", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("StatusReason", "STATUSREASON", False, "String", DataType.String, 2))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserAdd))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeAdd))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserUpdate))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeUpdate))
            End With

            Return MyMappings
        End Function
    End Class

End Namespace
