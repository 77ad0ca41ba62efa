' Plain holder that keeps a Journal header together with its JournalEntries and JournalListItems
' collections so they can be passed around as one unit. It does not derive from BusinessObject and
' creates nothing itself, so all three properties are Nothing until a caller assigns them. It has
' no Verify or field mappings of its own.
Imports DRALENIA.BPDS.Base
Imports WIC.Common

Public Class JournalInfo
    Private mJournal As Journal
    Private mJournalEntries As JournalEntries
    Private mJournalListItems As JournalListItems

    Public Property Journal() As Journal
        Get
            Return mJournal
        End Get
        Set(Value As Journal)
            mJournal = Value
        End Set

    End Property

    Public Property JournalEntries() As JournalEntries
        Get
            Return mJournalEntries
        End Get
        Set(Value As JournalEntries)
            mJournalEntries = Value
        End Set
    End Property

    Public Property JournalListItems() As JournalListItems
        Get
            Return mJournalListItems
        End Get
        Set(Value As JournalListItems)
            mJournalListItems = Value
        End Set

    End Property

End Class
