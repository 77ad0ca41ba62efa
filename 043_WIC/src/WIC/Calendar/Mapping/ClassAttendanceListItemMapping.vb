' Maps the V_CLASS_ATTENDANCE view, whose rows join a class date, time, topic, type and resource
' to a member's state WIC id, name and enrollment-kept flag. GetMappings fills the field list
' first and then attaches an OrderbyClause with five ascending keys. The sort keys are property
' names rather than column names, so a property rename must be repeated in the sort list. No entry
' passes True as the third argument.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class ClassAttendanceListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()
            Dim orderbys As New OrderbyClause()

            With mappings
                .TableName = "V_CLASS_ATTENDANCE"

                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))

                ' ClinicId and Clinicname read the view's ServiceSiteId and ServiceSiteName
                ' columns; the sort below refers to ClinicId, the property name.
                .Add(New FieldMapping("ClinicId", "ServiceSiteId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("Clinicname", "ServiceSiteName", False, "String", DataType.String, 50))

                .Add(New FieldMapping("ClassDate", "ClassDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ClassTime", "ClassTime", False, "String", DataType.String, 4))
                ' ClassTypeId and AppointmentResourceId are tagged LookupCode, while the topic and
                ' resource names beside them come from their own columns.
                .Add(New FieldMapping("ClassTypeId", "ClassTypeId", False, "Integer", DataType.Int32, 0, FieldMapping.FieldTypeEnum.LookupCode))
                .Add(New FieldMapping("Topic", "Topic", False, "String", DataType.String, 50))

                .Add(New FieldMapping("AppointmentResourceId", "AppointmentResourceId", False, "Integer", DataType.Int32, 0, FieldMapping.FieldTypeEnum.LookupCode))
                .Add(New FieldMapping("ResourceName", "ResourceName", False, "String", DataType.String, 50))

                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("MemberName", "MemberName", False, "String", DataType.String, 50))
                ' EnrollmentKept is held here as a one-character string, not a Boolean.
                .Add(New FieldMapping("EnrollmentKept", "EnrollmentKept", False, "String", DataType.String, 1))
            End With

            ' Rows sort by clinic first, with ties falling to date, then time, topic and state WIC
            ' id. For example, two members in the same class at the same clinic come out ordered
            ' by StateWicId.
            orderbys.Add("ClinicId", SortDirection.Ascending)
            orderbys.Add("ClassDate", SortDirection.Ascending)
            orderbys.Add("ClassTime", SortDirection.Ascending)
            orderbys.Add("Topic", SortDirection.Ascending)
            orderbys.Add("StateWicId", SortDirection.Ascending)

            ' The sort is attached only after all keys are added, and it replaces whatever OrderBy
            ' the new collection held.
            mappings.OrderBy = orderbys

            Return mappings
        End Function
    End Class
End Namespace
