' Builds a new FieldMappings list on each call that pairs each MonthEndRestart property name with
' its column, a type name, a DataType and a length. MonthEndRestart.InitObject calls GetMappings
' and passes the result to FieldValues.Load. For that reason, the first argument of every entry
' here matches a property name on that class.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping

  Public Class MonthEndRestartMapping
        Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
      Dim map As New FieldMappings
      With map
        .TableName = "MonthEndRestart"

        ' No entry in this table passes True as the third argument. Each of the other mappings
        ' here has exactly one True entry.
        .Add(New FieldMapping("AcknowledgeRestart", "ACKNOWLEDGERESTART", False, "String", DataType.String, 7))

        .Add(New FieldMapping("ProcessName", "PROCESSNAME", False, "String", DataType.String, 75))

        .Add(New FieldMapping("RequiredProcess", "REQUIREDPROCESS", False, "Boolean", DataType.Boolean, 1))

        ' Length 6 holds a CCYYMM value: four year digits followed by two month digits.
        .Add(New FieldMapping("ProcessMonthEndCCYYMM", "PROCESSMONTHENDCCYYMM", False, "String", DataType.String, 6))

        .Add(New FieldMapping("InitiateUserid", "INITIATEUSERID", False, "String", DataType.String, 10))

        ' Date columns pass 0 as their length, unlike the String columns, which give a character
        ' limit.
        .Add(New FieldMapping("InitiateDateTime", "INITIATEDTTM", False, "Date", DataType.Date, 0))

        .Add(New FieldMapping("ProcessDateTime", "PROCESSDTTM", False, "Date", DataType.Date, 0))

        ' The last four entries are the audit fields. Each carries a FieldTypeEnum tag
        ' (CreateUser, CreateDate, ModifyUser, ModifyDate), and the other entries have no such
        ' tag.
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
