' Typed collection of ClassEnrollmentReportListItem rows. The indexer casts each base item, so an
' element of another type raises InvalidCastException when read.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Calendar


	'''--- OBJECT SUMMARY ---------------------------------------------------
	''' Collection			ClassEnrollmentReportListItems
	''' Parent Object		ClassEnrollmentReportListItem
	''' GrandParent Object	None
	'''----------------------------------------------------------------------
	Public Class ClassEnrollmentReportListItems : Inherits BusinessObjectCollection

		''' <summary>
		''' Declared Overridable, so a derived collection can replace this typed indexer.
		''' </summary>
		Default Public Overloads Overridable ReadOnly Property _
			Item(ByVal index As Integer) As ClassEnrollmentReportListItem

			Get
				Return CType(MyBase.Item(index), ClassEnrollmentReportListItem)
			End Get
		End Property
	End Class

End Namespace
