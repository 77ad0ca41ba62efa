' Typed collection whose default indexer casts each base-collection item to Survey and stores a
' Survey on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class Surveys
	Inherits BusinessObjectCollection

#Region " Construction "

Default Public Overloads Property Item(ByVal index As Integer) As Survey
	Get
		Return CType(MyBase.Item(index), Survey)
	End Get
	Set(ByVal Value As Survey)
		MyBase.Item(index) = Value
	End Set
End Property

#End Region

End Class
