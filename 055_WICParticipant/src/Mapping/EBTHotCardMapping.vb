' Maps EBTHotCard properties to the EBTHOTCARD table, keyed on the card PAN number and the account
' id together. Each call returns a new FieldMappings object. No column is generated, and the only
' tagged columns are the account id (RefUpdate) and the four audit fields.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS

Namespace Mapping

    Public Class EBTHotCardMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim MyMappings As FieldMappings
            MyMappings = New FieldMappings

            With MyMappings
                .TableName = "EBTHOTCARD"
                ' The key is the pair PAN number plus account id, so two rows for the same card
                ' differ only by account id.
                .Add(New FieldMapping("EBTCardPanNbr", "EBTCARDPANNBR", True, "String", DataType.String, 20))
                .Add(New FieldMapping("EBAccountId", "EBACCOUNTID", True, "Decimal", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                ' TransType, AgencyId and ServicesiteId are 3-character string columns.
                .Add(New FieldMapping("TransType", "TRANSTYPE", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServicesiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                ' TRANSDTTM and UNLOCKDTTM are plain Date columns with no tag, so only what the
                ' object holds is written to them.
                .Add(New FieldMapping("TransDate", "TRANSDTTM", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("UnlockDate", "UNLOCKDTTM", False, "Date", DataType.Date, 0))
                ' ReasonCode is limited to 2 characters.
                .Add(New FieldMapping("ReasonCode", "REASONCODE", False, "String", DataType.String, 2))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserAdd))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeAdd))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserUpdate))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeUpdate))
            End With

            Return MyMappings
        End Function
    End Class

End Namespace
