' Builds a field map for participant link items with four properties: StateWicId, HouseholdId,
' Name and DateOfBirth. The first two are flagged True. No TableName is set here.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ParticipantLinkItemMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
				.Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", True, "String", DataType.String, 8))
				.Add(New FieldMapping("Name", "Name", False, "String", DataType.String, 49))
				.Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.Date))

			End With
			Return mappings
		End Function

	End Class
End Namespace
