' Gives typed access to a serializable collection of Vendor_App items; XmlRoot names the
' serialized root element Vendors_App.
Imports System.Xml.Serialization
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

<Serializable(), XmlRoot("Vendors_App")> _
Public Class Vendors_App
	Inherits BusinessObjectCollection

#Region " Method "

	Default Public Shadows Property Item(ByVal index As Integer) As Vendor_App
		Get
			' CType throws InvalidCastException for an element of another type.
			Return CType(MyBase.Item(index), Vendor_App)
		End Get
		Set(ByVal Value As Vendor_App)
			MyBase.Item(index) = Value
		End Set
	End Property

#End Region

End Class
