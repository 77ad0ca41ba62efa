' Typed collection over BusinessObjectCollection whose default Item returns elements as
' ConsignedBreastpumpItem.
Imports DRALENIA.BPDS

Namespace WIC.Inventory
	Public Class ConsignedBreastpumpItems
		Inherits BusinessObjectCollection

#Region "Constructor"

		Public Sub New()
			MyBase.New()

		End Sub

#End Region


#Region "Properties"

		''' <summary>
		''' DirectCast throws InvalidCastException if a stored element is not a
		''' ConsignedBreastpumpItem.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ConsignedBreastpumpItem
			Get
				Return DirectCast(MyBase.Item(index), ConsignedBreastpumpItem)
			End Get

		End Property


#End Region

	End Class

End Namespace
