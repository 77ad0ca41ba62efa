' Typed list of VoucherReconciliation records; the default indexer casts each base item to
' VoucherReconciliation when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Vendor.Mapping

Public Class VoucherReconciliations
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal index As Integer) As VoucherReconciliation
		Get
			Return DirectCast(MyBase.Item(index), VoucherReconciliation)
		End Get
		Set
			MyBase.Item(index) = value
		End Set
	End Property
End Class
