' Typed wrapper over BusinessObjectCollection. Its default Item returns each element as a
' BFInventoryConsignedReportListItem.
Imports DRALENIA.BPDS

Namespace WIC.Inventory
	Public Class BFInventoryConsignedReportListItems
		Inherits BusinessObjectCollection

#Region "Properties"

		''' <summary>
		''' Shadows hides the base Item. DirectCast throws InvalidCastException if the stored
		''' element is of another type.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BFInventoryConsignedReportListItem
			Get
				Return DirectCast(MyBase.Item(index), BFInventoryConsignedReportListItem)
			End Get

		End Property

#End Region

	End Class

End Namespace
