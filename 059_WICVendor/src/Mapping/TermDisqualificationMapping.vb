' Describes how a term disqualification record maps onto the TERMDISQUALIFICATION table: property
' name, column name, a True or False flag, type name, database type and size for each entry.
' GetMappings builds a fresh FieldMappings on each call, sets the table name first, adds every
' entry and then returns it.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType


Namespace Mapping

    Public Class TermDisqualificationMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "TERMDISQUALIFICATION"
                ' Unlike the telephone call mapping, the id here is tagged Primary rather than
                ' AutoNumber, and it is the only entry passed True in the third argument.
                .Add(New FieldMapping("TermDisqualificationId", "TERMDISQUALIFICATIONID", True, "Int32", db.Integer, 0, FieldMapping.FieldTypeEnum.Primary))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                .Add(New FieldMapping("TerminationDate", "TERMINATIONDATE", False, "Date", db.Date, 0))
                .Add(New FieldMapping("BankTermDate", "BANKTERMDATE", False, "Date", db.Date, 0))
                ' Reason and UpdateRecord are short strings, limited to 3 and 1 characters.
                .Add(New FieldMapping("Reason", "REASON", False, "String", db.String, 3))
                .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", db.String, 1))
                .Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", db.Date, 0))
                .Add(New FieldMapping("DaysDisqualified", "DAYSDISQUALIFIED", False, "Int32", db.Integer, 0, FieldMapping.FieldTypeEnum.AutoNumber))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditModifyDate))
                ' IsReferredToSNAP is declared Boolean but stored in a one-character string
                ' column, and its property name differs from the column name REFERREDTOSNAP.
                .Add(New FieldMapping("IsReferredToSNAP", "REFERREDTOSNAP", False, "Boolean", db.String, 1))
            End With

            Return mappings

        End Function

    End Class

End Namespace
