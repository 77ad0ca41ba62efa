' Maps the V_STATEWIDE_EDUCATION_SUMMARY view onto a list item with agency, service site, a
' two-character Flag, WIC status, certification end date and a participant count. GetMappings is
' shared and returns a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class StatewideEducationContactsListItemMapping
        Inherits MappingBase

#Region " Interface "

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_STATEWIDE_EDUCATION_SUMMARY"

                .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("Flag", "Flag", False, "String", DataType.String, 2))
                ' WicStatus passes DataType.Char while its type name stays String; it is the only
                ' Char entry among these mappings.
                .Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DataType.Char, 1))
                ' These two entries leave out both the size argument and a FieldTypeEnum tag, so
                ' the FieldMapping constructor overload without them is called.
                .Add(New FieldMapping("CertEndDate", "CertEndDate", False, "Date", DataType.Date))
                .Add(New FieldMapping("ParticipantCount", "ParticipantCount", False, "Int32", DataType.Int32))
            End With

            Return mappings

        End Function

#End Region

    End Class

End Namespace
