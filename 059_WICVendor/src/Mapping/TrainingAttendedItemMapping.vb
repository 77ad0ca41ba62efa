' Maps a record of training a vendor attended onto the TRAININGATTENDED table, covering the id,
' vendor, training type, date, attendance flag, fiscal year, update code and the four audit
' fields. GetMappings returns a newly filled FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping

    Public Class TrainingAttendedItemMapping
        Inherits MappingBase


        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "TRAININGATTENDED"
                ' Only TrainingId is passed True in the third argument and given the AutoNumber
                ' kind.
                .Add(New FieldMapping("TrainingId", "TRAININGID", True, "Int32", db.Integer, 0, FieldMapping.FieldTypeEnum.AutoNumber))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                .Add(New FieldMapping("TrainingType", "TRAININGTYPE", False, "String", db.String, 1))
                ' Property AttendedDate reads column DATEATTENDED.
                .Add(New FieldMapping("AttendedDate", "DATEATTENDED", False, "Date", db.Date, 0))
                ' Attended is declared Boolean over a one-character string column.
                .Add(New FieldMapping("Attended", "ATTENDED", False, "Boolean", db.String, 1))
                ' FiscalYear is kept as a four-character string, not a number.
                .Add(New FieldMapping("FiscalYear", "FISCALYEAR", False, "String", db.String, 4))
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
