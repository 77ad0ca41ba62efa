' Typed list of VQSResponse objects; the default indexer casts each base item to VQSResponse when
' it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Vendor.Mapping

Public Class VQSResponses
	Inherits BusinessObjectCollection
	Public Shadows Default Property Item(ByVal [Index] As Integer) As VQSResponse
		Get
			Return DirectCast(MyBase.Item([Index]), VQSResponse)
		End Get
		Set
			MyBase.Item([Index]) = value
		End Set
	End Property
End Class
