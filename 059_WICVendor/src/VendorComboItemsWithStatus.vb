' Typed list of VendorComboItemWithStatus objects; reads convert each stored item with CType and
' fail with InvalidCastException for any other type.
Imports WIC.Vendor.Mapping
Public Class VendorComboItemsWithStatus : Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Shadows Property Item(ByVal index As Integer) As VendorComboItemWithStatus
		Get
			Return CType(MyBase.Item(index), VendorComboItemWithStatus)
		End Get
		Set(ByVal Value As VendorComboItemWithStatus)
			MyBase.Item(index) = Value
		End Set
	End Property
End Class
