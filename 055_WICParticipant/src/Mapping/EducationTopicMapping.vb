' Maps an education topic lookup row to EDUCATIONTOPIC, keyed by a numeric topic code together
' with contact method and contact type. GetMappings returns a new FieldMappings each call with
' those keys, a 50-character description, a WIC status, two Boolean flags and four audit columns.
' The key columns carry the same names EducationContactItemMapping uses to record a topic given at
' a contact.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class EducationTopicMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "EDUCATIONTOPIC"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TopicCode", "TOPICCD", True, "Int32", DataType.Integer, 0, FieldMapping.FieldTypeEnum.KeyField))
                ' MethodCode and TypeCode map to CONTACTMETHOD and CONTACTTYPE, the column names
                ' the contact mappings also use for these codes.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MethodCode", "CONTACTMETHOD", True, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TypeCode", "CONTACTTYPE", True, "String", DataType.String, 1))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
                ' IsInitiallySelected and IsActive are Boolean properties over the one-character
                ' String columns INITIALLYSELECTED and ACTIVE. Property and column names differ,
                ' so a rename on either side means editing the matching string.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsInitiallySelected", "INITIALLYSELECTED", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.String, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

            End With
            Return mappings
        End Function
    End Class
End Namespace
