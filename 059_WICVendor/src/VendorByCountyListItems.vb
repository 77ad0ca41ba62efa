' Typed list of VendorByCountyListItem objects; the indexer casts each stored item on read,
' throwing InvalidCastException for any other type.
Imports WIC.Vendor.Mapping

Public Class VendorByCountyListItems : Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Shadows Property Item(ByVal index As Integer) As VendorByCountyListItem
		Get
			Return DirectCast(MyBase.Item(index), VendorByCountyListItem)
		End Get
		Set(ByVal Value As VendorByCountyListItem)
			MyBase.Item(index) = Value
		End Set
	End Property
End Class
