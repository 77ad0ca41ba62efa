' Typed indexer over BusinessObjectCollection that casts each stored element to
' TermDisqualification on read.
Imports DRALENIA.BPDS

Public Class TermDisqualifications

    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As TermDisqualification
        Get
            Return CType(MyBase.Item(index), TermDisqualification)
        End Get
        Set(ByVal Value As TermDisqualification)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
