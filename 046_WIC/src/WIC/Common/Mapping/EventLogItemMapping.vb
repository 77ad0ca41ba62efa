' Maps event-log entries to the EVENTLOG table and sets up how EventLogId is generated on insert.
' Unlike the other key generators in these mappings, it calls GetNextEventLogId with a machine id
' rather than a key code and user name.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class EventLogItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            ' The generator acts only in Insert mode, and OutputPropertyName sends its result into
            ' the EventLogId property.
            Dim keyGen As New ValueGenerator
            keyGen.By = ValueGenerator.Method.KeyGenerator
            keyGen.Function = "GetNextEventLogId"
            ' Utilities.GetMachineId is called when GetMappings runs, and its value is stored as a
            ' generator parameter for later use.
            keyGen.Parameters.Add("MachineId", Utilities.GetMachineId())
            keyGen.Parameters.Add("EventLogId", "")
            keyGen.On = ValueGenerator.Mode.Insert
            keyGen.OutputPropertyName = "EventLogId"

            With fmMappings
                .TableName = "EVENTLOG"
                .Add(New FieldMapping("EventLogId", "EVENTLOGID", True, "Int32", DataType.Int32, , , keyGen))
                .Add(New FieldMapping("AgencyId", "AGENCYID", , "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", , "String", DataType.String, 3))
                ' ProcessCode and LogText are strings with no length argument, unlike every other
                ' string column in this mapping.
                .Add(New FieldMapping("ProcessCode", "PROCESSCODE", , "String", DataType.String))
                .Add(New FieldMapping("LogText", "LOGTEXT", , "String", DataType.String))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fmMappings

        End Function

    End Class

End Namespace
