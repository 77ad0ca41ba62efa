' Typed list of VoucherDetailItem lines; the default indexer casts each base item to that type
' when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System.Security.Permissions
Imports WIC.Vendor.Mapping

Public Class VoucherDetailItems
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As VoucherDetailItem
		Get
			Return DirectCast(MyBase.Item(index), VoucherDetailItem)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
