' Maps the V_CLASS_ENROLLMENTS_REPORT view into flat report rows. Each row combines grantee,
' agency and service site with the class's schedule details, the enrolled member's identity and
' phones, and the class start and end times. Every property has the same name as its column, and
' none passes True as the third argument, unlike the key entries of the table mappings.
' GetMappings only fills and returns a new collection; it sets no sort order.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class ClassEnrollmentReportListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()

            With mappings
                .TableName = "V_CLASS_ENROLLMENTS_REPORT"

                ' The first group locates where the class is held, from grantee down to service
                ' site. GranteeId is 11 characters, while the agency and site ids are 3.
                .Add(New FieldMapping("GranteeId", "GranteeId", False, "String", DataType.String, 11))
                .Add(New FieldMapping("GranteeName", "GranteeName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String, 50))

                ' The Int32 and DateTime entries in this file omit the length argument and use the
                ' shorter FieldMapping constructor, where other mappings pass 0.
                .Add(New FieldMapping("ClassScheduleId", "ClassScheduleId", False, "Int32", DataType.Int32))
                .Add(New FieldMapping("ClassDate", "ClassDate", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("ClassTime", "ClassTime", False, "String", DataType.String, 4))
                .Add(New FieldMapping("ClassDuration", "ClassDuration", False, "Int32", DataType.Int32))
                .Add(New FieldMapping("ClassResource", "ClassResource", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ClassTopic", "ClassTopic", False, "String", DataType.String, 50))
                ' ClassLanguage allows 135 characters, the same width as Language in the class
                ' schedule mapping.
                .Add(New FieldMapping("ClassLanguage", "ClassLanguage", False, "String", DataType.String, 135))

                .Add(New FieldMapping("HouseHoldId", "HouseHoldId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
                .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
                ' MiddleName and WicStatus each hold a single character.
                .Add(New FieldMapping("MiddleName", "MiddleName", False, "String", DataType.String, 1))
                .Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Telephone1", "Telephone1", False, "String", DataType.String, 10))
                .Add(New FieldMapping("Telephone2", "Telephone2", False, "String", DataType.String, 10))

                ' ClassStart and ClassEnd are DateTime columns kept separate from ClassDate and
                ' the four-character ClassTime above.
                .Add(New FieldMapping("ClassStart", "ClassStart", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("ClassEnd", "ClassEnd", False, "Date", DataType.DateTime))
            End With

            Return mappings
        End Function
    End Class
End Namespace
