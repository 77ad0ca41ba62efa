' Typed collection of Customer over BusinessObjectCollection. VB names are case-insensitive, so
' DraleNia.BPDS resolves the same as DRALENIA.BPDS.
Imports DraleNia.BPDS

Namespace WIC.Inventory
	Public Class Customers
		Inherits BusinessObjectCollection

#Region "Constructor"

		Public Sub New()
			MyBase.New()

		End Sub

#End Region

#Region "Properties"

		''' <summary>
		''' Shadows hides the base indexer. DirectCast throws InvalidCastException for a
		''' non-Customer element.
		''' </summary>
		Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As Customer
			Get
				Return DirectCast(MyBase.Item(index), Customer)
			End Get

		End Property


#End Region

	End Class

End Namespace
