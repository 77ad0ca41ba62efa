Option Strict On

Imports DRALENIA.BPDS

Namespace WIC.Calendar

    ''' <summary>
    ''' Typed indexer; it throws InvalidCastException if an item is not an AppointmentListItem.
    ''' </summary>
    Public Class AppointmentListItems
        Inherits BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As AppointmentListItem
            Get
                Return CType(MyBase.Item(index), AppointmentListItem)
            End Get
        End Property
    End Class
End Namespace
