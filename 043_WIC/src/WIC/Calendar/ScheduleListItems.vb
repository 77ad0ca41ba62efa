' A typed wrapper over BusinessObjectCollection whose default indexer casts each stored element to
' ScheduleListItem.
Imports System
Imports DRALENIA.BPDS
Namespace WIC.Calendar
Public Class ScheduleListItems
    Inherits BusinessObjectCollection

    Public Default ReadOnly Property Item(ByVal index As Integer) As ScheduleListItem
        Get
            Return CType(MyBase.Item(index), ScheduleListItem)
        End Get
    End Property

End Class
End Namespace
