' Typed collection of ClassEnrollmentListItem rows. The indexer casts each base item, so an
' element of another type raises InvalidCastException when read.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Calendar


	'''--- OBJECT SUMMARY ---------------------------------------------------
	''' Collection			ClassEnrollmentListItems
	''' Parent Object		ClassEnrollmentListItem
	''' GrandParent Object	None
	'''----------------------------------------------------------------------
	Public Class ClassEnrollmentListItems : Inherits BusinessObjectCollection
		Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ClassEnrollmentListItem
			Get
				Return CType(MyBase.Item(index), ClassEnrollmentListItem)
			End Get
		End Property
	End Class

End Namespace
