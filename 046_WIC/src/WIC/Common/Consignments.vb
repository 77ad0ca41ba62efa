' Typed view of a BPDS business-object collection: the indexer casts each stored item to
' Consignment and stores assignments through the base indexer.
Namespace WIC.Common
    Public Class Consignments
        Inherits DRALENIA.BPDS.BusinessObjectCollection


        Default Public Overloads Property Item(ByVal index As Integer) As Consignment
            Get
                Return CType(MyBase.Item(index), Consignment)
            End Get
            Set(ByVal Value As Consignment)
                MyBase.Item(index) = Value
            End Set
        End Property

    End Class

End Namespace
