' Typed collection of Interview objects; the indexer casts stored items, so reading another type
' throws InvalidCastException.
Namespace WIC.Common
<Serializable()> _
Public Class Interviews
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overridable Overloads Property Item(ByVal index As Integer) As Interview
		Get
			Return CType(MyBase.Item(index), Interview)
		End Get
		Set(ByVal Value As Interview)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
End Namespace
