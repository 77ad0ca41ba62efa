' Typed view of a BPDS business-object collection: the indexer casts each stored item to
' ContactCrossRef and stores assignments through the base indexer.
Namespace WIC.Common
    Public Class ContactCrossRefs
        Inherits DRALENIA.BPDS.BusinessObjectCollection


        Default Public Overloads Property Item(ByVal index As Integer) As ContactCrossRef
            Get
                Return CType(MyBase.Item(index), ContactCrossRef)
            End Get
            Set(ByVal Value As ContactCrossRef)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

End Namespace
