' Maps rows of the V_MEMBERLIST view onto member list items and attaches a sort on surname, then
' first name. GetMappings builds the OrderbyClause first, then the field list, and assigns the
' sort to the map last. Each call produces new objects.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports Wic.Security

Namespace Mapping
	Public Class MemberListItemMapping
		Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim map As FieldMappings
            Dim sort As OrderbyClause

            ' The sort keys are property names from the list below, not column names:
            ' MemberLastName maps to LASTNAME and MemberFirstName to FirstName. Adding last name
            ' before first name makes surname the first sort, so two members named Smith are then
            ' ordered by first name.
            sort = New OrderbyClause
            sort.Add("MemberLastName")
            sort.Add("MemberFirstName")

            map = New FieldMappings()
            With map
                .TableName = "V_MEMBERLIST"
                ' Column names here are written in mixed case as they stand, and several
                ' properties are renamed: ClinicId reads ServiceSiteId, MailStateCode reads
                ' MailState and MailZipCode reads MailZip.
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ClinicId", "ServiceSiteId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("HouseholdId", "HouseHoldId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("MemberFirstName", "FirstName", False, "String", DataType.String, 8))
                .Add(New FieldMapping("MemberName", "MemberName", False, "String", DataType.String, 8))
                .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Gender", "GENDER", False, "String", DataType.String, 1))
                .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("IssuanceFrequency", "ISSUANCEFREQUENCY", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FollowupFrequency", "FOLLOWUPFREQUENCY", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FollowupMethod", "FOLLOWUPMETHOD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("MailAddress", "MailAddress", False, "String", DataType.String, 50))
                .Add(New FieldMapping("MailCity", "MailCity", False, "String", DataType.String, 30))
                .Add(New FieldMapping("MailStateCode", "MailState", False, "String", DataType.String, 2))
                .Add(New FieldMapping("MailZipCode", "MailZip", False, "String", DataType.String, 9))
                ' MemberLastName sits apart from the other name fields but is still one of the two
                ' sort keys, so renaming it means changing the sort above as well.
                .Add(New FieldMapping("MemberLastName", "LASTNAME", False, "String", DataType.String, 25))
                .Add(New FieldMapping("OnPremisesDTTM", "ONPREMISESDTTM", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("Description", "description", False, "String", DataType.String, 20))
                .OrderBy = sort
            End With

            Return map

        End Function

    End Class
End Namespace
