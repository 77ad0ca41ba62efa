' Maps the V_KEPT_VS_MISSED_APPOINTMENT view to list items. Each item counts kept and missed
' appointments, and confirmed kept and missed ones, per agency, clinic, date and appointment type.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class KeptVsMissedAppointmentsListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "V_KEPT_VS_MISSED_APPOINTMENT"
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClinicId", "ClinicId", False, "String", DataType.nvarchar, 3))
            ' ClinicName reads the ServiceSiteName column.
            .Add(New FieldMapping("ClinicName", "ServiceSiteName", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("AppointmentDate", "AppointmentDate", False, "Date", DataType.Datetime, 0))
            ' The type names mix Integer and Int32. AppointmentTypeId, AppointmentKept and
            ' AppointmentMissed use Integer, while the two confirmed counts use Int32.
            .Add(New FieldMapping("AppointmentTypeId", "AppointmentTypeId", False, "Integer", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))
            .Add(New FieldMapping("AppointmentDescription", "AppointmentDescription", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("AppointmentKept", "AppointmentKept", False, "Integer", DataType.Int, 0))
            .Add(New FieldMapping("AppointmentMissed", "AppointmentMissed", False, "Integer", DataType.Int, 0))
            ' The property ConfirmedAppointmentkept has a lower-case k, while its column does not.
            .Add(New FieldMapping("ConfirmedAppointmentkept", "ConfirmedAppointmentKept", False, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("ConfirmedAppointmentMissed", "ConfirmedAppointmentMissed", False, "Int32", DataType.Int, 0))
        End With
        Return mappings
    End Function
End Class
End Namespace
