' Maps special training records to SPECIALTRAINING: a key, the vendor, a scheduled date, a
' training type code and comments, then the update flag and audit columns. Each call builds a new
' FieldMappings and must be made through this class name.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS


Namespace Mapping


    Public Class SpecialTrainingItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "SPECIALTRAINING"

                'Key fields
                .Add(New FieldMapping("SpecialTrainingId", "SPECIALTRAININGID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                ' ScheduleDate maps to the column SCHEDULEDDATE, so the property and column names
                ' differ.
                .Add(New FieldMapping("ScheduleDate", "SCHEDULEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("SpecialTrainingTypeCode", "SPECIALTRAININGTYPE", False, "String", DataType.String, 3))
                ' Comments uses the same size, 4000, as the Comments field of
                ' ReturnedComplianceBuyMapping.
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.String, 4000))

                ' UPDATERECORD is untagged, while the four audit columns after it carry the same
                ' field type tags as in the other mappings here.
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))
            End With

            Return mapping
        End Function
    End Class
End Namespace
