' Maps on-site list items, one per member, to upper-case columns, with StateWicId as the first and
' only key. GetMappings sets no TableName. It fills the mappings, then builds a separate
' OrderbyClause that sorts by household and date of birth, and assigns that clause to the
' collection before returning.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Participant.Interface

Namespace Mapping

    Public Class OnSiteListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings
            ' The sort clause is built outside the With block and attached only at the end, where
            ' it replaces the collection's OrderBy.
            Dim oOrderBy As OrderbyClause

            oMappings = New FieldMappings
            oOrderBy = New OrderbyClause

            With oMappings
                'NOTE: here the ID field is the entity's PK and therfore it must be the first mapping item
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                ' MemberName, ClinicId and AgencyId pass no length argument, unlike the other
                ' String mappings in this class.
                .Add(New FieldMapping("MemberName", "MEMBERNAME", False, "String", DataType.String))
                .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("ClinicId", "CLINICID", False, "String", DataType.String))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String))
                ' HasValidCertification, IsMigrant and HasDelayedBloodwork are Boolean properties
                ' over one-character String columns. IsActive in the organization mappings uses
                ' the same pairing.
                .Add(New FieldMapping("HasValidCertification", "VALIDCERTIFICATION", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("IsMigrant", "MIGRANT", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("HasDelayedBloodwork", "DELAYEDBLOODWORK", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("LastDateToUseOnWicChecks", "LASTCHECKLDTU", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("CertificationDueDate", "CERTIFICATIONDUEDATE", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("OnPremisesDateTime", "OnPremisesDtTm", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("OnsiteClnId", "ONSITECLNID", False, "String", DataType.String, 9))

            End With

            ' default ordering by household and date of birth
            oOrderBy.Add("HouseholdId", SortDirection.Ascending)
            ' Within one household, ascending date of birth puts the earliest date first, so the
            ' oldest member is listed first.
            oOrderBy.Add("DateOfBirth", SortDirection.Ascending)
            oMappings.OrderBy = oOrderBy

            Return oMappings
        End Function

    End Class

End Namespace
