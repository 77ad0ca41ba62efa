' Maps the V_NONWICWOMANINFANTLIST source into flat rows that combine a woman's name, address and
' telephone with one infant's name and date of birth. No entry passes True as the third argument
' and none has a generator. Each property name is identical to its column name.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class NonWicWomanInfantListItemMapping
		Inherits MappingBase

#Region "  Public Methods  "

		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings

			With mappings
				.TableName = "V_NONWICWOMANINFANTLIST"
				.Add(New FieldMapping("NonWicWomanId", "NonWicWomanId", False, "Int32", DataType.Int32))
				.Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
				.Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
				.Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.String, 1))
				' The address columns here are named Address, City, State, ZipCode and Telephone.
				' NonWicWomanMapping maps the same property names to MailAddress, MailCity,
				' MailState, MailZip and Telephone1.
				.Add(New FieldMapping("Address", "Address", False, "String", DataType.String, 50))
				.Add(New FieldMapping("City", "City", False, "String", DataType.String, 30))
				.Add(New FieldMapping("State", "State", False, "String", DataType.String, 2))
				.Add(New FieldMapping("ZipCode", "ZipCode", False, "String", DataType.String, 9))
				.Add(New FieldMapping("Telephone", "Telephone", False, "String", DataType.String, 10))
				' The infant columns carry an Infant prefix, so they stay distinct from the
				' woman's LastName, FirstName and MiddleInitial in the same row.
				.Add(New FieldMapping("InfantDOB", "InfantDOB", False, "Date", DataType.Date))
				.Add(New FieldMapping("InfantLastName", "InfantLastName", False, "String", DataType.String, 25))
				.Add(New FieldMapping("InfantFirstName", "InfantFirstName", False, "String", DataType.String, 20))
				.Add(New FieldMapping("InfantMiddleInitial", "InfantMiddleInitial", False, "String", DataType.String, 1))
			End With

			'Done
			Return mappings
		End Function

#End Region

	End Class
End Namespace
