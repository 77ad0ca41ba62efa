' Maps an event-log business object onto the V_EVENT_LOG_ITEMS source. Each FieldMapping pairs a
' property name with a column name, a CLR type name, a database type and a length. GetMappings
' builds a fresh FieldMappings on every call, so a caller that changes the returned set never
' affects another caller.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class EventLogMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_EVENT_LOG_ITEMS"

                ' GetType(System.Int32).Name evaluates to "Int32", the same string other mappings
                ' write as a literal. EventLogId is the only field passed True for the third
                ' argument.
                .Add(New FieldMapping("EventLogId", "EVENTLOGID", True, GetType(System.Int32).Name, DataType.Number, 0))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, GetType(System.String).Name, DataType.Char, 3))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, GetType(System.String).Name, DataType.Char, 3))
                ' ProcessCode, ProcessDescription and LogText pass no length argument, unlike the
                ' sized Char fields around them.
                .Add(New FieldMapping("ProcessCode", "PROCESSCODE", False, GetType(System.String).Name, DataType.Char))
                .Add(New FieldMapping("ProcessDescription", "PROCESSDESCRIPTION", False, GetType(System.String).Name, DataType.Char))
                .Add(New FieldMapping("LogText", "LOGTEXT", False, GetType(System.String).Name, DataType.Char))
                ' The audit fields are tagged with the SystemAssigned create and modify field
                ' types. The properties CreateDate and ModifyDate map to columns named CREATEDTTM
                ' and MODIFYDTTM, so property and column names differ here.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings

        End Function

    End Class

End Namespace
