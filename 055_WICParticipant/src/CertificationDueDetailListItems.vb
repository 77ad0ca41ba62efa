''' <summary>
''' Typed indexer over a BPDS collection; reading casts the stored entry to
''' CertificationDueDetailListItem and throws on any other type.
''' </summary>
Public Class CertificationDueDetailListItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Public Shadows Default Property Item(ByVal index As Integer) As CertificationDueDetailListItem
		Get
			Return CType(MyBase.Item(index), CertificationDueDetailListItem)
		End Get
		Set(ByVal Value As CertificationDueDetailListItem)
			MyBase.Item(index) = Value
		End Set
	End Property
End Class
