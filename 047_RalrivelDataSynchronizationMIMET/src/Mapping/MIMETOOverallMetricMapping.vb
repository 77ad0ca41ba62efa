' Supplies the column list for the overall synchronization metric records, building a new
' FieldMappings on every GetMappings call. Unlike the other mappings, no entry carries a field
' type argument such as Create or AuditDate, so the CreatedDate field gets no special tag here.
Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class MIMETOOverallMetricMapping
        Inherits MappingBase

        ''' <summary>
        ''' Every entry uses the same property and column name. ID is the only one passed True as
        ''' the third argument. The table name is "MIMETOOverallMetricMapping", the same as the class
        ''' name.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "MIMETOOverallMetricMapping"
                .Add(New FieldMapping("MachineName", "MachineName", False, "String", DataType.[String], 50))
                .Add(New FieldMapping("TypeOfSynchronization", "TypeOfSynchronization", False, "String", DataType.[String], 50))
                .Add(New FieldMapping("StartDateTime", "StartDateTime", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("UserID", "UserID", False, "String", DataType.[String], 50))
                .Add(New FieldMapping("EndDateTime", "EndDateTime", False, "Date", DataType.DateTime, 0))
                ' ID is added sixth, after the machine, time and user fields, not first as in the
                ' other mappings.
                .Add(New FieldMapping("ID", "ID", True, "Int32", DataType.Int32, 0))
                ' DataSyncType is the only string entry sized 1; every other string here is sized
                ' 50.
                .Add(New FieldMapping("DataSyncType", "DataSyncType", False, "String", DataType.[String], 1))
                .Add(New FieldMapping("CreatedDate", "CreatedDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("RecordVolume", "RecordVolume", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("RecordConflicts", "RecordConflicts", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("MACAddress", "MACAddress", False, "String", DataType.[String], 50))
                ' Duration is declared with the Date type name and DataType.DateTime, like the
                ' start and end times, not as a number.
                .Add(New FieldMapping("Duration", "Duration", False, "Date", DataType.DateTime, 0))
            End With

            Return fms
        End Function
    End Class
End Namespace
