' Typed indexer over BusinessObjectCollection that casts each stored element to TerminateStampItem
' on read.
Imports DRALENIA.BPDS

Public Class TerminateStampItems

    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As TerminateStampItem
        Get
            Return CType(MyBase.Item(index), TerminateStampItem)
        End Get
        Set(ByVal Value As TerminateStampItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
