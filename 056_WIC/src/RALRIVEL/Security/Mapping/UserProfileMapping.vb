' Builds the full field-to-column map for the USERPROFILE table. It covers the identity and name
' columns, the password-policy and lock-out state, a default view setting, and four audit columns
' tagged by field type. GetMappings returns a new FieldMappings on every call, so a caller that
' edits the result does not affect other callers.
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Security.Mapping

    Public Class UserProfileMapping
        Inherits MappingBase

        Public Overloads Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As FieldMappings

            mappings = New FieldMappings

            With mappings
                .TableName = "USERPROFILE"
                .Add(New FieldMapping("UserId", "USERID", True, "String", DataType.VarChar, 20))
                .Add(New FieldMapping("Password", "PASSWORD", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.VarChar, 1))
                .Add(New FieldMapping("InactiveDate", "INACTIVEDATE", False, "Date", DataType.DateTime, 0))
                ' The audit columns carry the CreateUser, CreateDate, ModifyUser and ModifyDate
                ' field types, and every DateTime column in this map passes zero as its size.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                ' The DefaultView property is stored in the PARTLISTVIEWDEFAULT column, so the
                ' property name and the column name differ here.
                .Add(New FieldMapping("DefaultView", "PARTLISTVIEWDEFAULT", False, "String", DataType.VarChar, 1))
                ' IsActive, PwdChangeNextLogin, PwdExpires, IsLockedOut and SetLockedOutDtTm are
                ' Boolean properties, and each is stored in a one-character VarChar column.
                .Add(New FieldMapping("IsActive", "Active", False, "Boolean", DataType.VarChar, 1))
                .Add(New FieldMapping("PasswordSetDate", "PASSWORDSETDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("PwdChangeNextLogin", "PwdChangeNextLogin", False, "Boolean", DataType.VarChar, 1))
                .Add(New FieldMapping("PwdExpires", "PwdExpires", False, "Boolean", DataType.VarChar, 1))
                ' PwdDefaultVariable is a string of at most four characters, not a flag.
                .Add(New FieldMapping("PwdDefaultVariable", "PwdDefaultVariable", False, "String", DataType.VarChar, 4))
                .Add(New FieldMapping("IsLockedOut", "LockedOut", False, "Boolean", DataType.VarChar, 1))
                ' SetLockedOutDtTm is a Boolean flag in its own one-character column, kept apart
                ' from the LockedOutDtTm date on the next line.
                .Add(New FieldMapping("SetLockedOutDtTm", "SetLockedOutDtTm", False, "Boolean", DataType.VarChar, 1))
                .Add(New FieldMapping("LockedOutDtTm", "LockedOutDtTm", False, "Date", DataType.DateTime, 0))
            End With

            Return mappings
        End Function
    End Class

End Namespace
