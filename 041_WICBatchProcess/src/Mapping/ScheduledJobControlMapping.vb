' Returns a new FieldMappings for the ScheduledJobControl table each time GetMappings is called.
' Each column gets one entry giving a property name, column name, flag, type name, DataType and
' length. ProcessId is the only entry whose flag is True. The last four entries are audit fields
' marked by a FieldTypeEnum value.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping
Public Class ScheduledJobControlMapping
    Inherits Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim map As New FieldMappings
        With map
            .TableName = "ScheduledJobControl"

            ' ProcessId uses the same column name, length and True flag as the ProcessId entry in
            ' ScheduledJobStatusMapping.
            .Add(New FieldMapping("ProcessId", "PROCESSID", True, "String", DataType.String, 256))

            .Add(New FieldMapping("ProcessName", "PROCESSNAME", False, "String", DataType.String, 256))

            ' The property is named HasScheduled but maps to column SCHEDULED. It has a
            ' one-character String DataType alongside the type name Boolean.
            .Add(New FieldMapping("HasScheduled", "SCHEDULED", False, "Boolean", DataType.String, 1))

            .Add(New FieldMapping("CreateUserId", _
                                  "CREATEUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.CreateUser))

            .Add(New FieldMapping("CreateDTTM", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.ModifyUser))

            .Add(New FieldMapping("ModifyDTTM", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.ModifyDate))

        End With
        Return map
    End Function

End Class
End Namespace
