' Maps the mid-certification assessment report rows to list-item properties, using column names
' identical to the property names. GetMappings builds a new FieldMappings on each call, sets the
' schema-qualified source name and adds twenty mappings. None of them is flagged as key, and no
' OrderBy is set.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Participant.Interface

Namespace Mapping
    Public Class MidCertAssessmentReportListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings

            oMappings = New FieldMappings
            With oMappings
                ' This name carries the dbo schema prefix, unlike the other table names in these
                ' mappings.
                .TableName = "dbo.V_MIDCERTIFICATION_ASSESSMENT_REPORT"
                ' Every mapping here passes False as the key flag. String lengths are fixed per
                ' column: 11 for GranteeId, 3 for AgencyId and ServiceSiteId, and 8 for
                ' HouseHoldId and StateWicId.
                .Add(New FieldMapping("GranteeId", "GranteeId", False, "String", DataType.String, 11))
                .Add(New FieldMapping("GranteeName", "GranteeName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DataType.String, 1))
                .Add(New FieldMapping("WicStatusDescription", "WicStatusDescription", False, "String", DataType.String, 20))
                .Add(New FieldMapping("HouseHoldId", "HouseHoldId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("ParticipantName", "ParticipantName", False, "String", DataType.String, 50))
                ' The date mappings use the five-argument form with no length, unlike the String
                ' mappings.
                .Add(New FieldMapping("DateOfBirth", "DateOfBirth", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("AuthRepName", "AuthRepName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("Telephone1", "Telephone1", False, "String", DataType.String, 10))
                .Add(New FieldMapping("Telephone2", "Telephone2", False, "String", DataType.String, 10))
                .Add(New FieldMapping("LastDateToUse", "LastDateToUse", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("CertEndDate", "CertEndDate", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("MidCertDueDate", "MidCertDueDate", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("MidCertCompletedDate", "MidCertCompletedDate", False, "Date", DataType.DateTime))
            End With

            Return oMappings

        End Function

    End Class

End Namespace
