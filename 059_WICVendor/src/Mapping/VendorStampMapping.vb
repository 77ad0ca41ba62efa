' Maps VENDORSTAMP rows onto a vendor stamp object. Each GetMappings call creates a new
' FieldMappings with the table name, the stamp number, the vendor, the issue and bank activation
' dates, the deactivation reason and the audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorStampMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "VENDORSTAMP"
                ' The third argument is True only for STAMPNUMBER, a seven-character string.
                ' VendorStampHistoryMapping and VendorViolationReportItemMapping declare
                ' STAMPNUMBER with the same length, so a change of width has to be made in all
                ' three files.
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", True, "String", DataType.String, 7))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("IssueDate", "ISSUEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("BankDateActivated", "BANKDATEACTIVATED", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("DeActBankEffectiveDate", "DEACTBANKEFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ReasonDeActivated", "REASONDEACTIVATED", False, "String", DataType.String, 2))
                ' The last four entries carry the CreateByUser, CreateByDate, UpdateByUser and
                ' UpdateByDate markings, with the same order and widths as the other table
                ' mappings here.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateByUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateByDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateByUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateByDate))


            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
