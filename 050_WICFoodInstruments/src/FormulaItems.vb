''' <summary>
''' A collection whose Item property returns each stored element cast to FormulaItem.
''' </summary>
Public Class FormulaItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Public Shadows ReadOnly Property Item(ByVal index As Integer) As FormulaItem
		Get
			Return CType(MyBase.Item(index), FormulaItem)
		End Get
	End Property

End Class
