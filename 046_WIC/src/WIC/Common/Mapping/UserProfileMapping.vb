' Maps user profiles onto USERPROFILE, keyed by a ten-character UserId and carrying name fields, a
' password column, an inactive date and the standard audit columns.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class UserProfileMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "USERPROFILE"
                ' The key is 10 characters wide, while the CreateUserId and ModifyUserId audit
                ' columns below allow 20.
                .Add(New FieldMapping("UserId", "USERID", True, GetType(System.String).Name, DataType.Char, 10))
                .Add(New FieldMapping("Password", "PASSWORD", False, GetType(System.String).Name, DataType.Char, 50))
                .Add(New FieldMapping("LastName", "LASTNAME", False, GetType(System.String).Name, DataType.Char, 50))
                .Add(New FieldMapping("FirstName", "FIRSTNAME", False, GetType(System.String).Name, DataType.Char, 50))
                .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, GetType(System.String).Name, DataType.Char, 1))
                ' InactiveDate is a Date field with no field type, unlike the CreateDate and
                ' ModifyDate stamps below, which are tagged SystemAssigned.
                .Add(New FieldMapping("InactiveDate", "INACTIVEDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
