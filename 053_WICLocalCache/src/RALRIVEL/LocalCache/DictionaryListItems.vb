' Typed collection of DictionaryListItem objects. Its indexer casts base elements to that type,
' and its constants name the item properties used as key and value.
Imports WIC.LocalCache
Imports DRALENIA.BPDS

Namespace Global.WIC.LocalCache
Public Class DictionaryListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Const KeyFieldName As String = "ExternalID"
    Public Const ValueFieldName As String = "Description"

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As DictionaryListItem
        Get
            Return CType(MyBase.Item(index), DictionaryListItem)
        End Get
    End Property

End Class
End Namespace
