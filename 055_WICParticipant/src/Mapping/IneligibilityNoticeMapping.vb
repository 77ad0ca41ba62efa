' Maps the fields of an ineligibility notice, read from V_INELIGIBILITYNOTICE. Each row combines
' the agency's name, address and telephone with the participant's name, mailing address, household
' size, income and ineligibility details. No entry carries the True flag, and there are no audit
' field types.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class IneligibilityNoticeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "V_INELIGIBILITYNOTICE"
                ' Several property names differ from their columns. AgencyAddress reads ADDRESS
                ' and AgencyZip reads AGENCYZIPCODE, so lookups must use the property name on the
                ' left.
                .Add(New FieldMapping("AgencyAddress", "ADDRESS", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyCity", "AGENCYCITY", False, "String", DataType.String, 30))
                .Add(New FieldMapping("AgencyState", "AGENCYSTATE", False, "String", DataType.String, 30))
                .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyTelephone", "AGENCYTELEPHONE", False, "String", DataType.String, 20))
                .Add(New FieldMapping("AgencyZip", "AGENCYZIPCODE", False, "String", DataType.String, 9))
                .Add(New FieldMapping("FairHearingOfficerName", "FAIRHEARINGOFFICERNAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 25))
                .Add(New FieldMapping("Gender", "GENDER", False, "String", DataType.String, 1))
                .Add(New FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                ' IncomeAmount reads YEARLYAMOUNT. IneligilibityDate and IneligilibityReason keep
                ' that spelling and read CERTINELIGIBLEDATE and CERTINELIGIBLERESON, the latter up
                ' to 135 characters.
                .Add(New FieldMapping("IncomeAmount", "YEARLYAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("IneligilibityDate", "CERTINELIGIBLEDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("IneligilibityReason", "CERTINELIGIBLERESON", False, "String", DataType.String, 135))
                .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 20))
                .Add(New FieldMapping("MailAddress", "MAILADDRESS", False, "String", DataType.String, 50))
                .Add(New FieldMapping("MailCity", "MAILCITY", False, "String", DataType.String, 30))
                ' MailState allows 2 characters while AgencyState allows 30. MailZip allows 10
                ' against AgencyZip's 9.
                .Add(New FieldMapping("MailState", "MAILSTATE", False, "String", DataType.String, 2))
                .Add(New FieldMapping("MailZip", "MAILZIP", False, "String", DataType.String, 10))
                .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1))
                .Add(New FieldMapping("ProofOfIncome", "PROOFOFINCOME", False, "String", DataType.String, 3))
                ' Race reads RACEETHNICITY, the widest column here at 200 characters.
                ' ProofOfIncome allows 3.
                .Add(New FieldMapping("Race", "RACEETHNICITY", False, "String", DataType.String, 200))
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.String, 12))
                ' ClinicId reads SERVICESITEID, a three-character value.
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
            End With

            Return fms
        End Function

    End Class
End Namespace
