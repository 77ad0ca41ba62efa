' Typed collection whose default indexer casts each base-collection item to SurveyResponse on read
' and stores a SurveyResponse on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class SurveyResponses
	Inherits BusinessObjectCollection

#Region " Construction "

Default Public Overloads Property Item(ByVal index As Integer) As SurveyResponse
	Get
		Return CType(MyBase.Item(index), SurveyResponse)
	End Get
	Set(ByVal Value As SurveyResponse)
		MyBase.Item(index) = Value
	End Set
End Property

#End Region

End Class
