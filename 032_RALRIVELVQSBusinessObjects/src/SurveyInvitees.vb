' Typed collection whose default indexer casts each base-collection item to SurveyInvitee on read
' and stores a SurveyInvitee on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class SurveyInvitees
	Inherits BusinessObjectCollection

#Region " Construction "

Default Public Overloads Property Item(ByVal index As Integer) As SurveyInvitee
	Get
		Return CType(MyBase.Item(index), SurveyInvitee)
	End Get
	Set(ByVal Value As SurveyInvitee)
		MyBase.Item(index) = Value
	End Set
End Property

#End Region

End Class
