' Typed collection of InterviewName rows; the indexer casts stored items, so reading an item of
' another type throws InvalidCastException.
Namespace WIC.Common
<Serializable()> _
Public Class InterviewNames
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overridable Overloads Property Item(ByVal index As Integer) As InterviewName
		Get
			Return CType(MyBase.Item(index), InterviewName)
		End Get
		Set(ByVal Value As InterviewName)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
End Namespace
