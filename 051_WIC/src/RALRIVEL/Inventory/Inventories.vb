' Typed collection over BusinessObjectCollection whose default Item returns elements as Inventory.
Imports DRALENIA.BPDS


Namespace WIC.Inventory
	Public Class Inventories
		Inherits BusinessObjectCollection


#Region "Constructor"

		Public Sub New()
			MyBase.New()

		End Sub

#End Region

#Region "Properties"

		''' <summary>
		''' DirectCast throws InvalidCastException if a stored element is not an Inventory.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As Inventory
			Get
				Return DirectCast(MyBase.Item(index), Inventory)
			End Get

		End Property

#End Region

	End Class

End Namespace
