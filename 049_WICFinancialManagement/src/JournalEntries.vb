' Typed collection whose indexer casts the base item at that index to JournalEntry.
Imports WIC.Common
Imports DRALENIA.BPDS

Public Class JournalEntries
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As JournalEntry
        Get
            Return CType(MyBase.Item(index), JournalEntry)
        End Get

    End Property

End Class
