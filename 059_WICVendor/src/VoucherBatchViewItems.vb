' Typed list of VoucherBatchViewItem rows; the default indexer casts each base item to that type
' when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System.Security.Permissions
Imports WIC.Vendor.Mapping

Public Class VoucherBatchViewItems
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As VoucherBatchViewItem
		Get
			Return DirectCast(MyBase.Item(index), VoucherBatchViewItem)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
