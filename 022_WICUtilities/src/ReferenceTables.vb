''' <summary>
''' Typed indexer over the base collection, casting each element to ReferenceTable on read.
''' </summary>
Public Class ReferenceTables
  Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ReferenceTable
		Get
			Return DirectCast(MyBase.Item(index), ReferenceTable)
		End Get
	End Property
End Class
