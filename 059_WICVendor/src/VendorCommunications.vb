' Typed list of VendorCommunication objects; the indexer DirectCasts each stored item, throwing
' for any other type.
Imports WIC.Vendor.Mapping

Public Class VendorCommunications : Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Shadows Property Item(ByVal index As Integer) As VendorCommunication
		Get
			Return DirectCast(MyBase.Item(index), VendorCommunication)
		End Get
		Set(ByVal Value As VendorCommunication)
			MyBase.Item(index) = Value
		End Set
	End Property
End Class
