' Maps the security-settings record onto the SecuritySettings table, with every property named
' exactly like its column. That includes CreateDtTm and ModifyDtTm, which other mappings call
' CreateDate and ModifyDate. Numeric policy values are Int32 fields tagged Hidden, and the format
' switches are Boolean properties over one-character Char columns. The ID is a database
' auto-increment key.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class SecuritySettingsMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "SecuritySettings"
                .Add(New FieldMapping("SecuritySettingsID", "SecuritySettingsID", True, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.DB_AutoIncrement))
                ' Every Int32 setting here except the ID carries FieldTypeEnum.Hidden: minimum
                ' length, expiry days, reuse count, lockout attempts, lockout minutes and session
                ' timeout. None of the Boolean or String fields do.
                .Add(New FieldMapping("PwdMinimumLength", "PwdMinimumLength", False, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New FieldMapping("PwdExpiresAfterDays", "PwdExpiresAfterDays", False, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New FieldMapping("PwdCannotReuseLast", "PwdCannotReuseLast", False, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.Hidden))
                ' The four PwdFormat flags and PwdDictionaryCheck are Boolean in the object but
                ' one character wide in the table.
                .Add(New FieldMapping("PwdFormatUpper", "PwdFormatUpper", False, GetType(System.Boolean).Name, DataType.Char, 1))
                .Add(New FieldMapping("PwdFormatLower", "PwdFormatLower", False, GetType(System.Boolean).Name, DataType.Char, 1))
                .Add(New FieldMapping("PwdFormatNumeric", "PwdFormatNumeric", False, GetType(System.Boolean).Name, DataType.Char, 1))
                .Add(New FieldMapping("PwdFormatSpecialCharacters", "PwdFormatSpecialCharacters", False, GetType(System.Boolean).Name, DataType.Char, 1))
                .Add(New FieldMapping("PwdDictionaryCheck", "PwdDictionaryCheck", False, GetType(System.Boolean).Name, DataType.Char, 1))
                ' PwdDefaultType is a one-character String rather than a Boolean, so it is kept as
                ' the raw stored character. PwdResetValue allows up to 16 characters.
                .Add(New FieldMapping("PwdDefaultType", "PwdDefaultType", False, GetType(System.String).Name, DataType.Char, 1))
                .Add(New FieldMapping("PwdResetValue", "PwdResetValue", False, GetType(System.String).Name, DataType.Char, 16))
                .Add(New FieldMapping("LockoutAfterAttempts", "LockoutAfterAttempts", False, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New FieldMapping("LockoutMinutes", "LockoutMinutes", False, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New FieldMapping("UserSessionTimeoutMinutes", "UserSessionTimeoutMinutes", False, GetType(System.Int32).Name, DataType.Number, 0, FieldMapping.FieldTypeEnum.Hidden))
                ' Because property names equal column names in this mapping, the date properties
                ' passed are CreateDtTm and ModifyDtTm, not the CreateDate and ModifyDate used
                ' elsewhere.
                .Add(New FieldMapping("CreateUserId", "CreateUserId", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDtTm", "CreateDtTm", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "ModifyUserId", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDtTm", "ModifyDtTm", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
