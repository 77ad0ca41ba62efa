''' <summary>
''' Serializable typed collection of XferHistoryListItem. Its shadowing indexer casts each stored
''' item back, so an item of any other type throws InvalidCastException when read.
''' </summary>
<Serializable()> _
Public Class XferHistoryListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection


    Public Sub New()
        MyBase.New()
    End Sub

    Default Public Shadows Property Item(ByVal index As Integer) As XferHistoryListItem
        Get
            Return CType(MyBase.Item(index), XferHistoryListItem)
        End Get
        Set(ByVal Value As XferHistoryListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
