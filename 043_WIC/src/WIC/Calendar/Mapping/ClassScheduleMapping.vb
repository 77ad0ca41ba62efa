' Builds the field mapping set for the CLASSSCHEDULE table, pairing each class schedule property
' with its column, type and size. Before listing the columns it sets up a value generator. On
' insert, the generator calls the GetNextValue function and writes the result into
' ClassScheduleId, so new rows get their key from that function. A new mapping set and generator
' are created on every call, with nothing shared between calls.
Imports System.Threading
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace WIC.Calendar.Mapping
Public Class ClassScheduleMapping
    Inherits MappingBase

    ''' <summary>
    ''' Get the consolidated field mappings for Class Schedule object
    ''' </summary>
    ''' <returns>mapping for the table CLASSSCHEDULE</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        Dim valueGen As New  _
            ValueGenerator

        valueGen.By = ValueGenerator.Method.Function
        valueGen.Function = "GetNextValue"
        valueGen.Parameters.Add("KeyCode", "ClassSchedule")
        ' The user name is read from the thread's current principal when GetMappings runs. A
        ' mapping set built under one user and reused later still passes that user's name as
        ' ModifyUserId.
        valueGen.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        valueGen.Parameters.Add("ClassScheduleId", "")
        valueGen.On = ValueGenerator.Mode.Insert
        valueGen.OutputPropertyName = "ClassScheduleId"

        With mappings
            .TableName = "CLASSSCHEDULE"
            ' The True flag marks the key column, and it is the only mapping here that carries the
            ' generator.
            .Add(New FieldMapping("ClassScheduleId", "CLASSSCHEDULEID", True, "Int32", DataType.Int, 0, valueGen))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.nvarchar, 3))
            ' ClinicId reads and writes the SERVICESITEID column, so the property and column names
            ' differ.
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("AppointmentResourceId", "APPOINTMENTRESOURCEID", False, "Int32", DataType.Int, 9))
            .Add(New FieldMapping("ClassTypeId", "CLASSTYPEID", False, "Int32", DataType.Int, 9, FieldMapping.FieldTypeEnum.Integer))
            .Add(New FieldMapping("ClassDate", "CLASSDATE", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("ClassTime", "CLASSTIME", False, "String", DataType.nvarchar, 4))
            .Add(New FieldMapping("Duration", "DURATION", False, "Int32", DataType.Int, 5))
            .Add(New FieldMapping("Language", "LANGUAGE", False, "String", DataType.nvarchar, 1))
            .Add(New FieldMapping("SeatAvailable", "SEATAVAILABLE", False, "Int32", DataType.Int, 5))
            ' The property is SeatFilled while the column is SEATSFILLED, and any rename on either
            ' side must keep this pairing.
            .Add(New FieldMapping("SeatFilled", "SEATSFILLED", False, "Int32", DataType.Int, 5))
            .Add(New FieldMapping("ResourceColumn", "RESOURCECOLUMN", False, "Int32", DataType.Int, 5))
            ' The last four mappings carry the Create, CreateAudit, Update and UpdateAudit roles
            ' instead of a plain field type. These keep the user and timestamp of creation apart
            ' from those of modification.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.nvarchar, 20, FieldMapping.FieldTypeEnum.Create))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateAudit))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.nvarchar, 20, FieldMapping.FieldTypeEnum.Update))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.UpdateAudit))
        End With

        Return mappings

    End Function

End Class
End Namespace
