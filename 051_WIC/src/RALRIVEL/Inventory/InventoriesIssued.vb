' Typed collection over BusinessObjectCollection whose default Item returns elements cast to
' InventoryIssued.
Imports DRALENIA.BPDS


Namespace WIC.Inventory
	Public Class InventoriesIssued
		Inherits BusinessObjectCollection

#Region "Constructor"

		Public Sub New()
			MyBase.New()

		End Sub

#End Region

#Region "Properties"

		''' <summary>
		''' DirectCast throws InvalidCastException rather than returning Nothing for an element of
		''' another type.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As InventoryIssued
			Get
				Return DirectCast(MyBase.Item(index), InventoryIssued)
			End Get

		End Property

#End Region

	End Class

End Namespace
