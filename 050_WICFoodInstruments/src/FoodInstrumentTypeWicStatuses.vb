Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Typed collection of FoodInstrumentTypeWicStatus objects, with an indexer that casts each base
''' item to that type.
''' </summary>
Public Class FoodInstrumentTypeWicStatuses
	Inherits BusinessObjectCollection

	Default Public Overloads ReadOnly Property Item(ByVal index As Int32) As FoodInstrumentTypeWicStatus
		Get
			Return CType(MyBase.Item(index), FoodInstrumentTypeWicStatus)
		End Get
	End Property
End Class
