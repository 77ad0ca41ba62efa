' Typed collection of ClassScheduleListItem rows. The indexer casts each base item, so an element
' of another type raises InvalidCastException when read.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Calendar


	'''--- OBJECT SUMMARY ---------------------------------------------------
	''' Collection			ClassScheduleListItems
	''' Parent Object		ClassScheduleListItem
	''' GrandParent Object	None
	'''----------------------------------------------------------------------
	Public Class ClassScheduleListItems : Inherits BusinessObjectCollection
		Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ClassScheduleListItem
			Get
				Return CType(MyBase.Item(index), ClassScheduleListItem)
			End Get
		End Property
	End Class

End Namespace
