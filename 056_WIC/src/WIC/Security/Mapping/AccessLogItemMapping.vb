' Maps system access log entries to the SYSTEMACCESSLOG table, ordered with the newest day first.
' The caller does not supply the log entry id: a value generator calls a database function on
' insert and writes the result into LogEntryId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security.Mapping
    Public Class AccessLogItemMapping : Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Instance Variables"

        Private Shared Mappings As FieldMappings

#End Region

#Region "Constructors"

        ''' <summary>
        ''' Unlike the cached mappings, a fresh set is built on every call, so the machine id given
        ''' to the generator is read again each time.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim generator As New ValueGenerator
            Dim order As New OrderbyClause
            Dim newMappings As New FieldMappings

            'Generate the next log entry id on insert and assign to the key field.
            generator.By = ValueGenerator.Method.Function_
            generator.Function = "GetNextSystemAccessLogId"
            ' The current machine id is passed to the generator as an argument, together with
            ' LogEntryId.
            generator.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
            generator.Parameters.Add("LogEntryId", "")

            ' The generator runs only on insert, and its output is assigned to the LogEntryId
            ' property named below.
            generator.On = ValueGenerator.Mode.Insert
            generator.OutputPropertyName = "LogEntryId"

            With newMappings
                .TableName = "SYSTEMACCESSLOG"

                '=================================================
                '// SYSTEMACCESSLOG DATA
                '=================================================

                .Add(New FieldMapping("LogEntryId", "LOGENTRYID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 9, generator))
                ' Lengths cap the text columns: agency and service site ids at 3 characters,
                ' application start and end at 4.
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))
                .Add(New FieldMapping("ApplicationStart", "APPLICATIONSTART", False, "String", DataType.String, 4))
                .Add(New FieldMapping("ApplicationEnd", "APPLICATIONEND", False, "String", DataType.String, 4))
                .Add(New FieldMapping("DateUsed", "DATEUSED", False, "Date", DataType.Date))
                .Add(New FieldMapping("ApplicationName", "APPLICATIONNAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("MachineId", "MACHINEID", False, "String", DataType.String, 100))

                '// SYSTEM CONTROL
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ControlCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ControlCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ControlModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ControlModifyDate))

                ' Rows sort by date descending, then by start ascending as text. Example: two
                ' entries on the same day starting 0800 and 1315 list 0800 first, after all
                ' entries from later days.
                order.Add("DateUsed", SortDirection.Descending)
                order.Add("ApplicationStart", SortDirection.Ascending)
                .OrderBy = order
            End With

            Return newMappings
        End Function

#End Region

    End Class
End Namespace
