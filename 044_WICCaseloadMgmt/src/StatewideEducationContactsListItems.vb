''' <summary>
''' Typed collection whose default indexer casts each stored business object to
''' StatewideEducationContactsListItem, sparing callers a cast on every read.
''' </summary>
Public Class StatewideEducationContactsListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As StatewideEducationContactsListItem
        Get
            Return CType(MyBase.Item(index), StatewideEducationContactsListItem)
        End Get
    End Property
End Class
