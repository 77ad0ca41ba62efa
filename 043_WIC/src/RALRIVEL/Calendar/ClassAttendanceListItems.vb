' Typed collection of ClassAttendanceListItem rows. Its indexer casts the base collection's item,
' so reading an element of another type raises InvalidCastException.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Calendar


    '''--- OBJECT SUMMARY ---------------------------------------------------
    ''' Collection			ClassAttendanceListItems
    ''' Parent Object		ClassAttendanceListItem
    ''' GrandParent Object	None
    '''----------------------------------------------------------------------
    Public Class ClassAttendanceListItems : Inherits BusinessObjectCollection
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ClassAttendanceListItem
            Get
                Return CType(MyBase.Item(index), ClassAttendanceListItem)
            End Get
        End Property
    End Class

End Namespace
