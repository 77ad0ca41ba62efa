' Maps rows of V_NON_PARTICIPATION_REMINDER_NOTICES to notice list-item properties. Each record
' flattens agency contact details, the household mailing address and the member's name into one
' row. Several property names differ from their columns, so a rename must leave the column
' argument intact. No mapping is flagged as key, and four OrderBy entries give the result a
' name-based sort.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.SQLServer

Namespace Mapping
    Public Class NonParticipationRemainderNoticeListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings

            oMappings = New FieldMappings
            With oMappings
                .TableName = "V_NON_PARTICIPATION_REMINDER_NOTICES"

                ' CertTerminationDate reads column CertTermDate and CatIneligibleDate reads
                ' CategoricalineligibilityDate. Both date mappings pass an explicit 0 length.
                .Add(New FieldMapping("CertTerminationDate", "CertTermDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("CatIneligibleDate", "CategoricalineligibilityDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyAddress", "AgencyAddress", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyCity", "AgencyCity", False, "String", DataType.String, 30))
                .Add(New FieldMapping("AgencyState", "AgencyState", False, "String", DataType.String, 2))
                .Add(New FieldMapping("AgencyZip", "AgencyZip", False, "String", DataType.String, 9))
                .Add(New FieldMapping("AgencyTelephone", "AgencyTelephone", False, "String", DataType.String, 10))
                .Add(New FieldMapping("LanguagePreference", "LanguagePreference", False, "String", DataType.String, 2))
                .Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
                ' The household fields drop the Household prefix on the property side: Address,
                ' State, Zip and City read HouseholdAddress, HouseholdState, HouseholdZip and
                ' HouseholdCity.
                .Add(New FieldMapping("Address", "HouseholdAddress", False, "String", DataType.String, 50))
                .Add(New FieldMapping("State", "HouseholdState", False, "String", DataType.String, 2))
                .Add(New FieldMapping("Zip", "HouseholdZip", False, "String", DataType.String, 9))
                .Add(New FieldMapping("City", "HouseholdCity", False, "String", DataType.String, 30))
                .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
                .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
                .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))
                ' From here on the column names are upper case, while the property names stay
                ' mixed case.
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("CertTermReason", "CERTTERMREASON", False, "String", DataType.String, 1))

                ' The sort keys apply in order. Two members with the same last and first names are
                ' ordered by MiddleInitial; if that also ties, StateWicId decides. All four keys
                ' sort ascending.
                .OrderBy.Add("LastName", SortDirection.Ascending)
                .OrderBy.Add("FirstName", SortDirection.Ascending)
                .OrderBy.Add("MiddleInitial", SortDirection.Ascending)
                .OrderBy.Add("StateWicId", SortDirection.Ascending)

            End With

            Return oMappings


        End Function
    End Class


End Namespace
