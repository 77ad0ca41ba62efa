' Typed, default-indexed collection of DirectShippedItem; each element is cast with DirectCast on
' access.
Option Explicit On

Public Class DirectShippedItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As DirectShippedItem
		Get
			Return DirectCast(MyBase.Item(index), DirectShippedItem)
		End Get
	End Property

End Class
