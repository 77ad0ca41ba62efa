''' <summary>
''' A typed collection whose Item property returns each stored element cast to FoodPrescriptionType,
''' and the cast throws for any other type.
''' </summary>
Public Class FoodPrescriptionTypes
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodPrescriptionType
		Get
			Return CType(MyBase.Item(index), FoodPrescriptionType)
		End Get
	End Property
End Class
