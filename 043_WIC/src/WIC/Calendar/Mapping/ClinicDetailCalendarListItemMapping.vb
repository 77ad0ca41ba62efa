' Describes the columns of the V_CLINIC_DETAIL_CALENDAR view for clinic calendar list items. Each
' call returns a new mapping set, with no key column flagged and no audit roles, unlike the
' CLASSSCHEDULE mapping.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class ClinicDetailCalendarListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "V_CLINIC_DETAIL_CALENDAR"
            .Add(New FieldMapping("RecId", "RECID", False, "String", DataType.nvarchar, 1))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.nvarchar, 3))
            .Add(New FieldMapping("ClassDate", "CLASSDATE", False, "Date", DataType.Datetime, 0))
            ' ClassYrMth is held as its own six-character string next to the full ClassDate, and
            ' is not derived from it here.
            .Add(New FieldMapping("ClassYrMth", "CLASSYRMTH", False, "String", DataType.nvarchar, 6))
            .Add(New FieldMapping("StartTime", "STARTTIME", False, "String", DataType.nvarchar, 4))
            .Add(New FieldMapping("EndTime", "ENDTIME", False, "String", DataType.nvarchar, 4))
            ' ClassTypeId is given size 0 here, whereas the class schedule table mapping gives the
            ' same column size 9.
            .Add(New FieldMapping("ClassTypeId", "CLASSTYPEID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))
            .Add(New FieldMapping("Topic", "TOPIC", False, "String", DataType.nvarchar, 50))
            ' AgencyName and ClinicName use mixed-case column names, unlike the upper-case columns
            ' above them.
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.nvarchar, 50))
            .Add(New FieldMapping("ClinicName", "ClinicName", False, "String", DataType.nvarchar, 50))
        End With
        Return mappings
    End Function

End Class
End Namespace
