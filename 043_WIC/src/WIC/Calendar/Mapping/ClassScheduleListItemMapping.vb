' Maps the V_CLASSSCHEDULES view into list items. Each item pairs a scheduled class, with its
' date, time, topic, resource, language, duration and seat counts, with an enrollment and a
' household member. Several properties are renamed from their columns, and no entry passes True as
' the third argument. GetMappings builds a new collection on every call and sets no sort order,
' unlike the class attendance mapping.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class ClassScheduleListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()

            With mappings
                .TableName = "V_CLASSSCHEDULES"
                ' The Int32 entries here pass 9 or 5 as a length, where most other mappings pass 0
                ' for Int32.
                .Add(New FieldMapping("ClassScheduleId", "ClassScheduleId", False, "Int32", DataType.Int32, 9))
                .Add(New FieldMapping("EnrollmentId", "EnrollmentID", False, "Int32", DataType.Int32, 9))
                
                .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
                ' ClinicId reads ServiceSiteID, following the ClinicId naming of the business-day
                ' and attendance mappings.
                .Add(New FieldMapping("ClinicId", "ServiceSiteID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("MemberName", "MemberName", False, "String", DataType.String, 25))
                
                .Add(New FieldMapping("ClassDate", "ClassDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ClassTime", "ClassTime", False, "String", DataType.String, 4))
                ' ClassTopic and ResourceName read the Topic and Resource columns, so these
                ' property names differ from the view's.
                .Add(New FieldMapping("ClassTopic", "Topic", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ResourceName", "Resource", False, "String", DataType.String, 50))
                .Add(New FieldMapping("Language", "Language", False, "String", DataType.String, 135))
                
                .Add(New FieldMapping("Duration", "DURATION", False, "Int32", DataType.Int32, 5))
                ' SeatAvailable and SeatsFilled are separate columns read as given; this mapping
                ' computes nothing from them.
                .Add(New FieldMapping("SeatAvailable", "SEATAVAILABLE", False, "Int32", DataType.Int32, 5))
                .Add(New FieldMapping("SeatsFilled", "SEATSFILLED", False, "Int32", DataType.Int32, 5))
                
                .Add(New FieldMapping("AppointmentResourceId", "APPOINTMENTRESOURCEID", False, "Int32", DataType.Int32, 5))
                .Add(New FieldMapping("ClassTypeId", "CLASSTYPEID", False, "Int32", DataType.Int32, 5))
                
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                ' LanguagePreferred is a two-character value, separate from the class's
                ' 135-character Language.
                .Add(New FieldMapping("LanguagePreferred", "LanguagePreferred", False, "String", DataType.String, 2))
                
            End With

            Return mappings
        End Function
    End Class
End Namespace
