' Typed view of a BPDS business-object collection: the indexer casts each stored item to Contact
' and stores assignments through the base indexer.
Namespace WIC.Common
    Public Class Contacts
        Inherits DRALENIA.BPDS.BusinessObjectCollection


        Default Public Overloads Property Item(ByVal index As Integer) As Contact
            Get
                Return CType(MyBase.Item(index), Contact)
            End Get
            Set(ByVal Value As Contact)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

End Namespace
