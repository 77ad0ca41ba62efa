' Typed indexer over the collection: a read casts each element to SpiritInfo, and a write stores
' the given object unchanged.
Imports WIC.Common
Namespace WIC.Common
Public Class SpiritInfos
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overloads Property Item(ByVal index As Integer) As SpiritInfo
		Get
			Return CType(MyBase.Item(index), SpiritInfo)
		End Get
		Set(ByVal Value As SpiritInfo)
			MyBase.Item(index) = Value
		End Set
	End Property


End Class
End Namespace
