' Maps an exception-log record onto the ExceptionLog table, with property and column names
' identical except for the two date fields. Type names are written as literals ("Int32",
' "String"), which are the same strings that GetType(...).Name yields in the sibling mappings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Namespace WIC.Common.Mapping
    Public Class ExceptionLogMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "ExceptionLog"

                ' ExceptionLogID is tagged DB_AutoIncrement and is the only field passed True for
                ' the third argument, as the ID fields of the other mappings are.
                .Add(New FieldMapping("ExceptionLogID", "ExceptionLogID", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.DB_AutoIncrement))

                .Add(New FieldMapping("MachineName", "MachineName", False, "String", DataType.Char, 50))
                .Add(New FieldMapping("UserName", "UserName", False, "String", DataType.Char, 50))
                ' Message and FormatedException are capped at 1000 and 5000 characters, while
                ' AdditionalText and DataText pass no length at all.
                .Add(New FieldMapping("Message", "Message", False, "String", DataType.Char, 1000))
                .Add(New FieldMapping("FormatedException", "FormatedException", False, "String", DataType.Char, 5000))
                .Add(New FieldMapping("AdditionalText", "AdditionalText", False, "String", DataType.Char))
                .Add(New FieldMapping("DataText", "DataText", False, "String", DataType.Char))

                ' The audit user properties are spelled CREATEUSERID and MODIFYUSERID in upper
                ' case, unlike the mixed-case CreateUserId used by the sibling mappings. The dates
                ' keep CreateDate and ModifyDate over CREATEDTTM and MODIFYDTTM.
                .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))

                .Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings

        End Function

    End Class

End Namespace
