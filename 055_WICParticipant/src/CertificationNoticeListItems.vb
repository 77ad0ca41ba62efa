''' <summary>
''' Typed indexer over a BPDS collection; reading casts the entry to CertificationNoticeListItem and
''' throws on another type.
''' </summary>
Public Class CertificationNoticeListItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Public Shadows Default Property Item(ByVal index As Integer) As CertificationNoticeListItem
		Get
			Return CType(MyBase.Item(index), CertificationNoticeListItem)
		End Get
		Set(ByVal Value As CertificationNoticeListItem)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
