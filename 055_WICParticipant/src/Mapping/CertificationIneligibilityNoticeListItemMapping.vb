' Builds the field list for reading ineligibility notice list items from the
' V_CERTIFICATION_INELIGIBILITY_NOTICES view. Each item combines participant demographics, income,
' family size and the ineligibility reason and date with agency contact details, household address
' and the participant's name. No entry is passed True as the third argument, unlike the
' CERTCONTACT mappings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class CertificationIneligibilityNoticeListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "V_CERTIFICATION_INELIGIBILITY_NOTICES"
                ' Gender uses the fixed-length Chars type at width 135, while the other 135-wide
                ' text fields use VarChar.
                .Add(New FieldMapping("Gender", "Gender", False, "String", DataType.Chars, 135))  '***BE CAREFUL--NONSTANDARD COLUMN WIDTH
                .Add(New FieldMapping("RaceEthnicity", "RaceEthnicity", False, "String", DataType.Chars, 3))
                ' Income and FamilySize are the only numeric fields; both pass size 0 with the
                ' Standard field type.
                .Add(New FieldMapping("Income", "Income", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
                .Add(New FieldMapping("ProofOfIncome", "ProofOfIncome", False, "String", DataType.VarChar, 135))
                .Add(New FieldMapping("FamilySize", "FamilySize", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
                .Add(New FieldMapping("IneligibilityReason", "IneligibilityReason", False, "String", DataType.VarChar, 135))
                .Add(New FieldMapping("FairHearingOfficerName", "FairHearingOfficerName", False, "String", DataType.VarChar, 135))
                .Add(New FieldMapping("CertIneligibleDate", "CertIneligibleDate", False, "Date", DataType.DbDate, 0))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.Chars, 3))
                ' AgencyName reads the view's plain Name column rather than an Agency-prefixed one
                ' like the neighbouring agency fields.
                .Add(New FieldMapping("AgencyName", "Name", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("AgencyAddress", "AgencyAddress", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("AgencyZip", "AgencyZip", False, "String", DataType.VarChar, 9))
                .Add(New FieldMapping("AgencyTelephone", "AgencyTelephone", False, "String", DataType.VarChar, 30))
                ' From here the household columns carry a Household prefix in the view, while the
                ' Address, State, Zip and City properties drop it; HouseholdId keeps its name in
                ' upper case.
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.Chars, 8))
                .Add(New FieldMapping("Address", "HouseholdAddress", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("State", "HouseholdState", False, "String", DataType.Chars, 2))
                .Add(New FieldMapping("Zip", "HouseholdZip", False, "String", DataType.VarChar, 9))
                .Add(New FieldMapping("City", "HouseholdCity", False, "String", DataType.VarChar, 30))
                .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.VarChar, 20))
                .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.VarChar, 25))
                .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.VarChar, 1))
            End With
            Return mappings
        End Function

    End Class
End Namespace
