' Typed list of Wholesaler objects; the default indexer casts each base item to Wholesaler when it
' is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System.Security.Permissions
Imports WIC.Vendor.Mapping

Public Class Wholesalers
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As Wholesaler
		Get
			Return DirectCast(MyBase.Item(index), Wholesaler)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
