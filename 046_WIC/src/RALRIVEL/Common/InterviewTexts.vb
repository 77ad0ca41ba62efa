' Typed collection of InterviewText rows; the indexer casts stored items, so reading an item of
' another type throws InvalidCastException.
Namespace WIC.Common
<Serializable()> _
Public Class InterviewTexts
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overridable Overloads Property Item(ByVal index As Integer) As InterviewText
		Get
			Return CType(MyBase.Item(index), InterviewText)
		End Get
		Set(ByVal Value As InterviewText)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
End Namespace
