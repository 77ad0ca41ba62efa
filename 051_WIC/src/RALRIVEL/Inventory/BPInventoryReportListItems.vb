' Typed collection over BusinessObjectCollection that returns its elements as
' BPInventoryReportListItem through the default Item.
Imports DRALENIA.BPDS


Namespace WIC.Inventory
	Public Class BPInventoryReportListItems
		Inherits BusinessObjectCollection


#Region "Constructor"

		Public Sub New()
			MyBase.New()

		End Sub

#End Region

#Region "Properties"

		''' <summary>
		''' DirectCast throws InvalidCastException rather than returning Nothing when an element is
		''' of another type.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BPInventoryReportListItem
			Get
				Return DirectCast(MyBase.Item(index), BPInventoryReportListItem)
			End Get

		End Property

#End Region

	End Class

End Namespace
