' Typed collection of ClassEnrollment objects. The indexer casts each base item, so an element of
' another type raises InvalidCastException when read.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Calendar


    '''--- OBJECT SUMMARY ---------------------------------------------------
    ''' Collection			ClassEnrollments
    ''' Parent Object		ClassEnrollment
    ''' GrandParent Object	None
    '''----------------------------------------------------------------------
    Public Class ClassEnrollments : Inherits BusinessObjectCollection
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ClassEnrollment
            Get
                Return CType(MyBase.Item(index), ClassEnrollment)
            End Get
        End Property
    End Class

End Namespace
