' Typed list of VendorClaimItem objects; the indexer DirectCasts stored items, so a
' non-VendorClaimItem entry throws on read.
Imports WIC.Vendor.Mapping

Public Class VendorClaimItems : Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Shadows Property Item(ByVal index As Integer) As VendorClaimItem
		Get
			Return DirectCast(MyBase.Item(index), VendorClaimItem)
		End Get
		Set(ByVal Value As VendorClaimItem)
			MyBase.Item(index) = Value
		End Set
	End Property
End Class
