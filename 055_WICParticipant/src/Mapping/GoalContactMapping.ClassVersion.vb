' Maps a goal recorded at a participant contact to GOALCONTACT, keyed by participant ID, contact
' date and a one-character goal code. GetMappings returns a new FieldMappings each call with those
' keys, the certification start date, WIC status, a one-character goal result and four audit
' columns, sorted ascending by ContactDate.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class GoalContactMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "GOALCONTACT"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
                ' GoalCode maps to GOAL and GoalResultCode maps to GOALRESULT, so the property
                ' names carry a Code suffix the columns lack.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GoalCode", "GOAL", True, "String", DataType.String, 1))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GoalResultCode", "GOALRESULT", False, "String", DataType.String, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                ' The modify user property here is ModifyUser, not the ModifyUserId used in the
                ' other mappings, and it is listed after ModifyDate.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                ' Only ContactDate is sorted, so goals from the same date have no order set by
                ' this mapping.
                .OrderBy.Add("ContactDate", SortDirection.Ascending)
            End With
            Return mappings
        End Function
    End Class
End Namespace
