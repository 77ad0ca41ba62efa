' GetMappings builds a new FieldMappings for a prenatal peer counselor referral row. It also names
' PeerCounselorReferral as its table and shares the agency, clinic, StateWICID and participant
' entries with the breastfeeding contact mapping. Instead of counselor and contact counts, it
' carries the participant's address, phone, referral details, ExpectedDelivDate and
' NextCheckSetAvail, all read as strings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class PeerCounselorPrenatalContactMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings()
			With mappings
				.TableName = "PeerCounselorReferral"
				.Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("ClinicID", "ClinicID", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("ClinicName", "ClinicName", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("StateWICID", "StateWICID", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("ParticipantName", "ParticipantName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("Address", "Address", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("City", "City", False, "String", DataType.VarChar, 30))
				' State and Phone read the columns StateAbbrev and Telephone; every other name in
				' this mapping equals its column.
				.Add(New FieldMapping("State", "StateAbbrev", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ZIPCode", "ZIPCode", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("CityStZIP", "CityStZIP", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("Phone", "Telephone", False, "String", DataType.VarChar, 15))
				' ReferralDate and ExpectedDelivDate are mapped as 10-character VarChar strings,
				' not as Date.
				.Add(New FieldMapping("ReferralDate", "ReferralDate", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("ReferralReason", "ReferralReason", False, "String", DataType.VarChar, 135))
				.Add(New FieldMapping("ExpectedDelivDate", "ExpectedDelivDate", False, "String", DataType.VarChar, 10))
				.Add(New FieldMapping("NextCheckSetAvail", "NextCheckSetAvail", False, "String", DataType.VarChar, 10))

			End With
			Return mappings
		End Function
	End Class
End Namespace
