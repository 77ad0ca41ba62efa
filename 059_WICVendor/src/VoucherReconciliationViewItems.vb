' Typed list of VoucherReconciliationViewItem rows; the default indexer casts each base item to
' that type when it is read back.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System.Security.Permissions
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliationViewItems
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As VoucherReconciliationViewItem
		Get
			Return DirectCast(MyBase.Item(index), VoucherReconciliationViewItem)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
