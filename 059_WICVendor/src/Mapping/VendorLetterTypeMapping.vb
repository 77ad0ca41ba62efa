' Builds the FieldMappings for the VENDORLETTERTYPE table, which lists letter types by a
' three-character id along with a name, a description and an active flag, plus audit columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class VendorLetterTypeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "VENDORLETTERTYPE"

                ' The LetterTypeId property maps to the LETTERTYPE column and is the only field
                ' flagged True.
                .Add(New FieldMapping("LetterTypeId", "LETTERTYPE", True, "String", DataType.String, 3))
                .Add(New FieldMapping("LetterName", "LETTERNAME", False, "String", DataType.String, 20))
                .Add(New FieldMapping("LetterDescription", "LETTERDESCRIPTION", False, "String", DataType.String, 60))
                ' IsActive is a Boolean over the one-character ACTIVE column.
                .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.String, 1))
                ' The audit properties here are named CreateUser and ModifyUser, without the Id
                ' suffix used in the other mappings.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))

            End With

            Return m
        End Function

    End Class
End Namespace
