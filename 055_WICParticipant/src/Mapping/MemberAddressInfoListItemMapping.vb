' Describes how member address list items line up with the columns of V_MEMBER_ADDRESS_INFO,
' giving each property its column, type and length. GetMappings builds a new FieldMappings on
' every call, so a caller that alters the returned list does not change what the next caller gets.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
	Public Class MemberAddressInfoListItemMapping
		Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim map As FieldMappings

            map = New FieldMappings()

            With map
                .TableName = "V_MEMBER_ADDRESS_INFO"

                ' Property names do not always match columns, since ClinicId reads SERVICESITEID.
                ' No entry here passes True as the third argument, unlike the MEMBERIMAGE and
                ' MEMBER mappings.
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
                .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.Byte, 1))
                .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
                .Add(New FieldMapping("MemberName", "MEMBERNAME", False, "String", DataType.String, 49))
                .Add(New FieldMapping("MailAddress", "MAILADDRESS", False, "String", DataType.String, 50))
                .Add(New FieldMapping("MailCity", "MAILCITY", False, "String", DataType.String, 30))
                .Add(New FieldMapping("MailState", "MAILSTATE", False, "String", DataType.String, 2))
                .Add(New FieldMapping("MailZip", "MAILZIP", False, "String", DataType.String, 9))
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.String, 10))
            End With

            Return map

        End Function

	End Class
End Namespace
