' Builds a new FieldMappings collection linking a scheduled-training item's properties to
' TRAININGSCHEDULED columns, with a type name, database type and size for each. TrainingId is the
' only entry passed True in the third argument, and the last four entries carry audit field types
' for who created or last changed a row and when.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping

    Public Class TrainingScheduledItemMapping
        Inherits MappingBase

        ''' <summary>
        ''' Maps TRAININGSCHEDULED. TrainingType, FiscalYear and UpdateRecordCode use the same sizes
        ''' as in TrainingAttendedItemMapping (1, 4 and 1 characters), so keep them in step.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "TRAININGSCHEDULED"
                ' TrainingId is flagged as the key and tagged AutoNumber, and like the Date
                ' entries it passes 0 as its size.
                .Add(New FieldMapping("TrainingId", "TRAININGID", True, "Int32", db.Integer, 0, FieldMapping.FieldTypeEnum.AutoNumber))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                .Add(New FieldMapping("TrainingType", "TRAININGTYPE", False, "String", db.String, 1))
                ' ScheduledDate is stored in DATESCHEDULED, not a column of the same name.
                .Add(New FieldMapping("ScheduledDate", "DATESCHEDULED", False, "Date", db.Date, 0))
                .Add(New FieldMapping("FiscalYear", "FISCALYEAR", False, "String", db.String, 4))
                ' The UpdateRecordCode property reads and writes the UPDATERECORD column, one
                ' character wide.
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", db.String, 1))
                ' Both audit user id columns allow 20 characters, while the audit date entries
                ' pass 0.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditModifyDate))
            End With

            Return mappings

        End Function

    End Class

End Namespace
