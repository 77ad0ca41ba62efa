' Maps the V_TERMINATION_NOTICES source to a flat set of properties for one termination notice,
' covering participant name and mailing details, the termination reason and date, and the agency
' and fair hearing officer contact lines. No column has True in the third argument and no
' generator or create and modify tag appears, so nothing here marks a key or stamps audit data.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class TerminationNoticeMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_TERMINATION_NOTICES"
            .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
            .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
            .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))
            .Add(New FieldMapping("StateWicId", "StateWicID", False, "String", DataType.String, 8))
            .Add(New FieldMapping("Gender", "Gender", False, "String", DataType.String, 1))
            .Add(New FieldMapping("RaceEthnicity", "RACEETHNICITY", False, "String", DataType.String, 3))
            .Add(New FieldMapping("MailAddress", "MailAddress", False, "String", DataType.String, 50))
            .Add(New FieldMapping("MailCity", "MailCity", False, "String", DataType.String, 30))
            .Add(New FieldMapping("MailState", "MailState", False, "String", DataType.String, 2))
            .Add(New FieldMapping("MailZip", "MailZip", False, "String", DataType.String, 9))
            ' Several property names differ from their columns: Telephone reads TelePhone1, and
            ' TerminationReason reads CertTermReason, a one-character code.
            .Add(New FieldMapping("Telephone", "TelePhone1", False, "String", DataType.String, 10))
            .Add(New FieldMapping("TerminationReason", "CertTermReason", False, "String", DataType.String, 1))
            ' CertificationId is the only numeric field in this mapping and the only one tagged
            ' NotAudited.
            .Add(New FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.NotAudited))
            .Add(New FieldMapping("TerminationDate", "CERTTERMDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("FairHearingOfficerName", "FAIRHEARINGOFFICERNAME", False, "String", DataType.String, 50))
            ' The agency columns use bare names, so AgencyName maps to NAME and AgencyCity to
            ' CITY, while AgencyState further down keeps its own column name.
            .Add(New FieldMapping("AgencyName", "NAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("AgencyAddress", "ADDRESS", False, "String", DataType.String, 50))
            .Add(New FieldMapping("AgencyCity", "CITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("AgencyZipCode", "ZIPCODE", False, "String", DataType.String, 9))
            .Add(New FieldMapping("FairHearingOfficerTelephone", "FAIRHEARINGOFFICERTELEPHONE", False, "String", DataType.String, 10))
            .Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
            .Add(New FieldMapping("AgencyState", "AgencyState", False, "String", DataType.String, 2))

        End With
        Return mappings
    End Function
End Class
End Namespace
