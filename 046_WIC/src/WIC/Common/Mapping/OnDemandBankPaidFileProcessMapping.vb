' Maps a record of an on-demand bank paid-file run onto OnDemandBankPaidFileProcess, holding who
' accessed it and when, plus the audit columns. Property and column names match except
' CreateDate/CreateDttm and ModifyDate/ModifyDttm.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping
    Public Class OnDemandBankPaidFileProcessMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "OnDemandBankPaidFileProcess"

                ' This auto-increment ID passes False for the third argument, which the other
                ' mappings set to True on their ID field.
                .Add(New FieldMapping("OnDemandBankPaidFileProcessID", "OnDemandBankPaidFileProcessID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.DB_AutoIncrement))

                .Add(New FieldMapping("AccessDateTime", "AccessDateTime", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("AccessUserID", "AccessUserID", False, "String", DataType.Char, 50))

                ' The audit user IDs here are 50 characters wide, against 20 in most sibling
                ' mappings, which matches AccessUserID.
                .Add(New FieldMapping("CreateUserId", "CreateUserId", False, "String", DataType.Char, 50, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CreateDttm", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "ModifyUserId", False, "String", DataType.Char, 50, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "ModifyDttm", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))

            End With

            Return mappings

        End Function

    End Class
End Namespace
