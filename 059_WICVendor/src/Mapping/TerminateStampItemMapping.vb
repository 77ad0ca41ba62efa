' Maps a terminated stamp item onto the TERMINATESTAMP table, pairing each property with its
' column, type name, database type and size. GetMappings returns a new FieldMappings on each call,
' with the table name set before the entries are added.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping
    Public Class TerminateStampItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "TERMINATESTAMP"
                'One primary key has AI and the other is not AI. Not supported.
                .Add(New FieldMapping("TerminateStampId", "TERMINATESTAMPID", True, "Int32", db.Integer, 9))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", db.String, 7))
                ' Property TerminationDate reads column DATEOFTERM; the names differ, so a rename
                ' on either side means changing this entry.
                .Add(New FieldMapping("TerminationDate", "DATEOFTERM", False, "Date", db.Date, 0))
                .Add(New FieldMapping("BankEffectiveDate", "BANKEFFECTIVEDATE", False, "Date", db.Date, 0))
                ' UpdateRecordCode is held in the one-character UPDATERECORD column.
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", db.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditModifyDate))

            End With

            Return mappings

        End Function


    End Class

End Namespace
