' Maps the V_WAITINGLISTACTIVATIONNOTICELISTITEMS source to one list item per participant,
' combining household mailing details with agency contact details, the activation date and the
' household language preference. No column is flagged True in the third argument and none has an
' audit tag.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class WaitingListActivationListItemMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_WAITINGLISTACTIVATIONNOTICELISTITEMS"
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
            .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1))
            .Add(New FieldMapping("HouseholdAddress", "HOUSEHOLDADDRESS", False, "String", DataType.String, 50))
            .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
            .Add(New FieldMapping("HouseholdCity", "HOUSEHOLDCITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("HouseholdState", "HOUSEHOLDSTATE", False, "String", DataType.String, 2))
            ' AgencyName alone maps to the bare column NAME; the other agency fields use
            ' AGENCY-prefixed columns.
            .Add(New FieldMapping("AgencyName", "NAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("HouseholdZip", "HOUSEHOLDZIP", False, "String", DataType.String, 9))
            .Add(New FieldMapping("AgencyAddress", "AGENCYADDRESS", False, "String", DataType.String, 50))
            .Add(New FieldMapping("AgencyCity", "AGENCYCITY", False, "String", DataType.String, 30))
            ' AgencyTelephone allows 20 characters, twice the 10 used for telephone columns in the
            ' other mappings.
            .Add(New FieldMapping("AgencyTelephone", "AGENCYTELEPHONE", False, "String", DataType.String, 20))
            .Add(New FieldMapping("AgencyZip", "AGENCYZIP", False, "String", DataType.String, 9))
            ' ActivationDate is read from WAITLISTENDDATE, so the two names must stay paired when
            ' either side is renamed.
            .Add(New FieldMapping("ActivationDate", "WAITLISTENDDATE", False, "Date", DataType.DateTime, 0))
            ' A Boolean property over a one-character String column.
            .Add(New FieldMapping("IsActivationNoticeQueued", "ISACTIVATIONNOTICEQUEUED", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("LanguagePreferenceCode", "HOUSEHOLDLANGUAGEPREFERENCE", False, "String", DataType.String, 1))
        End With
        Return mappings
    End Function
End Class
End Namespace
