' Typed list of VoucherReconciliationRejection rows; the default indexer casts each base item to
' that type when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliationRejections
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As VoucherReconciliationRejection
		Get
			Return DirectCast(MyBase.Item(index), VoucherReconciliationRejection)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
