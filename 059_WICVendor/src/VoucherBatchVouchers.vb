' Typed list of VoucherBatchVoucher rows; the default indexer casts each base item to
' VoucherBatchVoucher when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System.Security.Permissions
Imports WIC.Vendor.Mapping

Public Class VoucherBatchVouchers
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As VoucherBatchVoucher
		Get
			Return DirectCast(MyBase.Item(index), VoucherBatchVoucher)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
