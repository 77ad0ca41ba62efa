''' <summary>
''' Typed collection of WicReferralListItem; the shadowing indexer casts each stored item, so an
''' object of another type throws InvalidCastException when read.
''' </summary>
Public Class WicReferralListItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection


	Public Sub New()
		MyBase.New()
	End Sub

	Default Public Shadows Property Item(ByVal index As Integer) As WicReferralListItem
		Get
			Return CType(MyBase.Item(index), WicReferralListItem)
		End Get
		Set(ByVal Value As WicReferralListItem)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
