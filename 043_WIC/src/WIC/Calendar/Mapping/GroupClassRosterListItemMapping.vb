' Maps the V_GROUPCLASS_ROSTER view to roster list items for a scheduled group class, carrying its
' ClassScheduleId, timing, topic, resource, language and seat counts. Column names here are mixed
' case, and nothing is flagged as key.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class GroupClassRosterListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "V_GROUPCLASS_ROSTER"
            .Add(New FieldMapping("ClassScheduleId", "ClassScheduleId", False, "Int32", DataType.Int, 9))
            .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClinicId", "ServiceSiteID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClassDate", "ClassDate", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("ClassTime", "ClassTime", False, "String", DataType.nvarchar, 4))
            ' ClassTopic and ResourceName read the Topic and Resource columns, so these property
            ' names do not match the view.
            .Add(New FieldMapping("ClassTopic", "Topic", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("ResourceName", "Resource", False, "String", DataType.nvarchar, 50))
            ' Language is allowed 135 characters, far more than the single character of the
            ' LANGUAGE column in the class schedule table.
            .Add(New FieldMapping("Language", "Language", False, "String", DataType.nvarchar, 135))
            .Add(New FieldMapping("Duration", "DURATION", False, "Int32", DataType.Int, 5))
            .Add(New FieldMapping("SeatAvailable", "SEATAVAILABLE", False, "Int32", DataType.Int, 5))
            ' This mapping names the property SeatsFilled, while ClassScheduleMapping calls the
            ' same column SeatFilled.
            .Add(New FieldMapping("SeatsFilled", "SEATSFILLED", False, "Int32", DataType.Int, 5))
        End With
        Return mappings
    End Function

End Class
End Namespace
