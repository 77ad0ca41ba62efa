' Typed collection of InterviewAnswer objects; the indexer casts stored items, so reading an item
' of another type throws InvalidCastException.
Namespace WIC.Common
<Serializable()> _
Public Class InterviewAnswers
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overridable Overloads Property Item(ByVal index As Integer) As InterviewAnswer
		Get
			Return CType(MyBase.Item(index), InterviewAnswer)
		End Get
		Set(ByVal Value As InterviewAnswer)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
End Namespace
