' Maps NonWicNote properties to columns of the NonWicNote table, building a new FieldMappings on
' each call. NonWicNoteId is the only field flagged as key, and it carries a value generator that
' writes the NonWicNoteId property and passes the machine id as a parameter. The four audit fields
' are tagged with their FieldTypeEnum roles.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Public Class NonWicNoteMapping
    Inherits DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim FMs As New FieldMappings

        Dim ValueGenerator As New ValueGenerator
        ValueGenerator.By = ValueGenerator.Method.Mapping
        ValueGenerator.Function = "GetNextParticipantConsignmentId"
        ValueGenerator.Parameters.Add("MachineId", Utilities.GetMachineId())
        ValueGenerator.Parameters.Add("NonWicNoteId", "")
        ValueGenerator.On = ValueGenerator.Mode.NonKey
        ValueGenerator.OutputPropertyName = "NonWicNoteId"

        With FMs
            .TableName = "NonWicNote"

            ' The arguments are property name, column name, key flag, type name, database type and
            ' size, with sizes of 4000 for Text and 20 for the user ids.
            .Add(New FieldMapping("NonWicNoteId", "NonWicNoteID", True, "Int32", DataType.Int, 0, ValueGenerator))
            .Add(New FieldMapping("NonWicWomanID", "NONWICWOMANID", False, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("Text", "TEXT", False, "String", DataType.VarChar, 4000))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return FMs
    End Function

End Class
