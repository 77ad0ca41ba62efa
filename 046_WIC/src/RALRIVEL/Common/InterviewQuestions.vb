' Typed collection of InterviewQuestion objects; the indexer casts stored items, so reading an
' item of another type throws InvalidCastException.
Namespace WIC.Common
<Serializable()> _
Public Class InterviewQuestions
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overridable Overloads Property Item(ByVal index As Integer) As InterviewQuestion
		Get
			Return CType(MyBase.Item(index), InterviewQuestion)
		End Get
		Set(ByVal Value As InterviewQuestion)
			MyBase.Item(index) = Value
		End Set
	End Property


End Class
End Namespace
