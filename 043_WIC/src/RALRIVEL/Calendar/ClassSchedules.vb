' Typed collection of ClassSchedule objects. The indexer casts each base item, so an element of
' another type raises InvalidCastException when read.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Calendar


    '''--- OBJECT SUMMARY ---------------------------------------------------
    ''' Collection			ClassSchedules
    ''' Parent Object		ClassSchedule
    ''' GrandParent Object	None
    '''----------------------------------------------------------------------
    Public Class ClassSchedules : Inherits BusinessObjectCollection
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ClassSchedule
            Get
                Return CType(MyBase.Item(index), ClassSchedule)
            End Get
        End Property
    End Class

End Namespace
