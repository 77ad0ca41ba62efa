' Supplies the column map for rows of the V_GROUPCLASS_CALENDAR view, pairing agency, clinic,
' date, time, resource and topic columns with list item properties. No key or audit columns are
' flagged.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class GroupClassCalendarListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "V_GROUPCLASS_CALENDAR"
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.nvarchar, 3))
            ' AgencyInfo and ClinicInfo take the AGENCYNAME and SERVICESITENAME columns at size
            ' 56, wider than the 50 used for names in the other calendar views.
            .Add(New FieldMapping("AgencyInfo", "AGENCYNAME", False, "String", DataType.nvarchar, 56))
            .Add(New FieldMapping("ClinicInfo", "SERVICESITENAME", False, "String", DataType.nvarchar, 56))
            .Add(New FieldMapping("ClassDate", "CLASSDATE", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("ClassTime", "CLASSTIME", False, "String", DataType.nvarchar, 4))
            .Add(New FieldMapping("ResourceName", "RESOURCENAME", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("Topic", "TOPIC", False, "String", DataType.nvarchar, 50))
        End With
        Return mappings
    End Function

End Class
End Namespace
