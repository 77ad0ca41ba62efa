' Typed collection over BusinessObjectCollection whose default Item returns elements as
' InventoryConsigned.
Imports DRALENIA.BPDS


Namespace WIC.Inventory
	Public Class InventoriesConsigned
		Inherits BusinessObjectCollection

#Region "Constructor"

		Public Sub New()
			MyBase.New()

		End Sub

#End Region

		''' <summary>
		''' Shadows hides the base indexer. DirectCast fails with InvalidCastException on any other
		''' element type.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As InventoryConsigned
			Get
				Return DirectCast(MyBase.Item(index), InventoryConsigned)
			End Get

		End Property

	End Class

End Namespace
