''' <summary>
''' Typed collection of ClinicCaseLoadListItem objects whose Add and indexer accept and return only
''' that type, hiding the base object-typed versions.
''' </summary>
Public Class ClinicCaseLoadListItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection
	Public Shadows Function Add(ByVal clinicCaseLoaditem As ClinicCaseLoadListItem) As Integer
		Return MyBase.Add(clinicCaseLoaditem)
	End Function
	Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ClinicCaseLoadListItem
		Get
			Return CType(MyBase.Item(index), ClinicCaseLoadListItem)
		End Get
	End Property
End Class
