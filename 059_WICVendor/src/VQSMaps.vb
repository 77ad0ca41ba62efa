' Typed list of VQSMap entries; the default indexer casts each base item to VQSMap when it is
' read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Vendor.Mapping

Public Class VQSMaps
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal [Index] As Integer) As VQSMap
		Get
			Return DirectCast(MyBase.Item([Index]), VQSMap)
		End Get
		Set
			MyBase.Item([Index]) = value
		End Set
	End Property
End Class
