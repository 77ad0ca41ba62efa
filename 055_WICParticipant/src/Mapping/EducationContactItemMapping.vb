' Maps one education contact topic row to EDUCATIONCONTACTITEM, keyed by participant ID, contact
' date, method, type and a numeric topic code. GetMappings builds a new FieldMappings each call.
' It adds five key fields, a certification start date and four audit columns, then sets an
' ascending sort on ContactDate. Its key repeats the four keys of EducationContactMapping plus
' TopicCode, and its method, type and topic columns use the same names as EducationTopicMapping.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class EducationContactItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "EDUCATIONCONTACTITEM"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MethodCode", "CONTACTMETHOD", True, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TypeCode", "CONTACTTYPE", True, "String", DataType.String, 1))
                ' TopicCode is the one key here typed Int32, and it carries FieldTypeEnum.KeyField
                ' on top of the True flag. It maps to TOPICCD, the same column
                ' EducationTopicMapping uses for its TopicCode.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TopicCode", "TOPICCD", True, "Int32", DataType.Integer, 0, FieldMapping.FieldTypeEnum.KeyField))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

                ' ContactDate is the only sort key, so rows sharing a contact date get no order
                ' from this mapping.
                .OrderBy.Add("ContactDate", SortDirection.Ascending)
            End With
            Return mappings
        End Function
    End Class
End Namespace
