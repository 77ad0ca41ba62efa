' Gives the base business-object collection a typed indexer: reads cast each stored item to
' PendingTerminationNoticeListItem and throw if it holds another type.
Imports DRALENIA.BPDS

Public Class PendingTerminationNoticeListItems
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As PendingTerminationNoticeListItem
        Get
            Return CType(MyBase.Item(index), PendingTerminationNoticeListItem)
        End Get
        Set(ByVal value As PendingTerminationNoticeListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
