' Maps an education contact header to EDUCATIONCONTACT, keyed by participant ID, contact date,
' contact method and contact type. GetMappings returns a new FieldMappings holding those four
' keys, the certification start date, WIC status, four audit columns and the no-show and refused
' flags, sorted ascending by ContactDate. Each EducationContactItemMapping row shares these four
' key columns and adds a topic code.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class EducationContactMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings
                .TableName = "EDUCATIONCONTACT"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MethodCode", "CONTACTMETHOD", True, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TypeCode", "CONTACTTYPE", True, "String", DataType.String, 1))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
                ' WICStatusCode reads the one-character WICSTATUS column. EducationTopicMapping
                ' and GoalContactMapping map the same column name as WicStatus, so the property
                ' name differs from one mapping to another.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WICStatusCode", "WICSTATUS", False, "String", DataType.String, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

                ' NoShow and Refused are declared Boolean for the property but String of length 1
                ' for the column, so each bool property is held in a one-character column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NoShow", "NOSHOW", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Refused", "REFUSED", False, "Boolean", DataType.String, 1))


                ' Only ContactDate is sorted, so contacts on the same date keep no order set by
                ' this mapping.
                .OrderBy.Add("ContactDate", SortDirection.Ascending)
            End With
            Return mappings
        End Function
    End Class
End Namespace
