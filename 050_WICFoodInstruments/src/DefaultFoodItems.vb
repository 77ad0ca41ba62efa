' Typed collection of DefaultFoodItem; the Default Item lets callers index directly and casts each
' element.
Option Explicit On 

Public Class DefaultFoodItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As DefaultFoodItem
		Get
			Return DirectCast(MyBase.Item(index), DefaultFoodItem)
		End Get
	End Property

   End Class
