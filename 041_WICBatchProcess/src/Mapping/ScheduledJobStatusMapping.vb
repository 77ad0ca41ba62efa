' Returns a new FieldMappings for SCHEDULEDJOBSTATUS, keyed by ProcessId, which has the only True
' flag. It holds start and end dates plus two one-character codes. Unlike most mappings here, it
' defines no audit fields tagged by FieldTypeEnum.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping

    Public Class ScheduledJobStatusMapping
        Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim map As New FieldMappings
            With map
                .TableName = "SCHEDULEDJOBSTATUS"

                .Add(New FieldMapping("ProcessId", "PROCESSID", True, "String", DataType.String, 256))

                .Add(New FieldMapping("StartDateTime", "STARTDTTM", False, "Date", DataType.Date, 0))

                .Add(New FieldMapping("EndDateTime", "ENDDTTM", False, "Date", DataType.Date, 0))

                .Add(New FieldMapping("StatusCode", "STATUSCD", False, "String", DataType.String, 1))

                .Add(New FieldMapping("ProcessedCode", "PROCESSEDCD", False, "String", DataType.String, 1))

            End With
            Return map
        End Function

    End Class
End Namespace
