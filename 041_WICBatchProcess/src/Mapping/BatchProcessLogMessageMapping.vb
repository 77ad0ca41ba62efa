' Maps batch-job log entries to the SCHEDULEDJOBLOG table; GetMappings builds a new FieldMappings
' on each call, pairing each property with its column, type names and length.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class BatchProcessLogMessageMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings()

        With mappings
            .TableName = "SCHEDULEDJOBLOG"
            ' LogId is the only entry with True and the only one marked Keycode; its property type
            ' is Int32 while its column uses DataType.Decimal.
            .Add(New FieldMapping("LogId", "LOGID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Keycode))
            .Add(New FieldMapping("ProcessId", "PROCESSID", False, "String", DataType.String, 256))
            .Add(New FieldMapping("LogDateTime", "LOGDTTM", False, "DateTime", DataType.DateTime, 0))
            .Add(New FieldMapping("LogMessage", "LOGTEXT", False, "String", DataType.String, 1000))
        End With
        Return mappings

    End Function


End Class
End Namespace
