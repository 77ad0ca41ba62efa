' Typed indexer over a BPDS collection; reading casts the stored entry to
' CertificationDueSummaryListItem, which throws if the entry is another type.
Option Explicit On
Option Strict On

Public Class CertificationDueSummaryListItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Public Shadows Default Property Item(ByVal index As Integer) As CertificationDueSummaryListItem
		Get
			Return CType(MyBase.Item(index), CertificationDueSummaryListItem)
		End Get
		Set(ByVal Value As CertificationDueSummaryListItem)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
