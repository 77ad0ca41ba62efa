' Typed collection whose default indexer casts each base-collection item to SurveyResponseItem on
' read and stores one on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class SurveyResponseItems
	Inherits BusinessObjectCollection

#Region " Construction "

Default Public Overloads Property Item(ByVal index As Integer) As SurveyResponseItem
	Get
		Return CType(MyBase.Item(index), SurveyResponseItem)
	End Get
	Set(ByVal Value As SurveyResponseItem)
		MyBase.Item(index) = Value
	End Set
End Property

#End Region

End Class
