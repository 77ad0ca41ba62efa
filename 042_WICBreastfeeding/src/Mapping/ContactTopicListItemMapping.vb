' GetMappings returns a new FieldMappings that reads one contact topic row from
' V_BFCounselorContacts. The row holds the participant's StateWicId, the contact date, the
' counselor id, the topic id and description, and the contact's own id.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class ContactTopicListItemMapping
		Inherits MappingBase
		' Returns a FieldMappings object containing the FieldMapping objects from which to populate an object from a data source.
		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings()
			With mappings
				.TableName = "V_BFCounselorContacts"
				.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("ContactDate", "ContactDate", False, "Date", DataType.DateTime))
				' The three Int32 ids pass 0 as the length, unlike the Int entries in the
				' inventory mappings, which pass 9 or 5.
				.Add(New FieldMapping("BFCounselorId", "BFCounselorID", False, "Int32", DataType.Int, 0))
				.Add(New FieldMapping("BFContactTopicId", "BFCONTACTTOPICID", False, "Int32", DataType.Int, 0))
				.Add(New FieldMapping("TopicDescription", "DESCRIPTION", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("BFCounselorContactID", "BFCOUNSELORCONTACTID", False, "Int32", DataType.Int, 0))
			End With
			Return mappings
		End Function
	End Class
End Namespace
