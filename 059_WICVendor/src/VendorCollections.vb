' Typed list of VendorCollection objects; the indexer DirectCasts each stored item, throwing on
' any other type.
Imports WIC.Vendor.Mapping

Public Class VendorCollections : Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Shadows Property Item(ByVal index As Integer) As VendorCollection
		Get
			Return DirectCast(MyBase.Item(index), VendorCollection)
		End Get
		Set(ByVal Value As VendorCollection)
			MyBase.Item(index) = Value
		End Set
	End Property
End Class
