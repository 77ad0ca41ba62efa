' Maps the V_MASTER_CALENDAR view, which lists dates per agency and clinic with a day description
' and the agency and clinic names. A new mapping set is returned on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class MasterCalendarListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "V_MASTER_CALENDAR"
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("Date", "DATE", False, "Date", DataType.Datetime, 0))
            ' HolidayDescription reads the DAYDESCRIPTION column, so the property and view names
            ' differ.
            .Add(New FieldMapping("HolidayDescription", "DAYDESCRIPTION", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("ClinicName", "ClinicName", False, "String", DataType.nvarchar, 50))

        End With
        Return mappings
    End Function

End Class
End Namespace
