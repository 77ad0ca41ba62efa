' Maps a high-risk list row to five string fields for agency, clinic and WIC category. No field is
' flagged True and no TableName is set. Agency and clinic ids are three characters, names fifty,
' and the category one.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ParticipantHighRiskListItemMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
				.Add(New FieldMapping("ClinicID", "CLINICID", False, "String", DataType.String, 3))
				.Add(New FieldMapping("ClinicName", "CLINICNAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))
				.Add(New FieldMapping("WicCategory", "WICCATEGORY", False, "String", DataType.String, 1))
			End With
			Return mappings
		End Function

	End Class
End Namespace
