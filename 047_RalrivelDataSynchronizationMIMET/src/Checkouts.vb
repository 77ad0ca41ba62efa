''' <summary>
''' A collection of Checkout objects whose default indexer casts each stored item back to Checkout.
''' </summary>
Public Class Checkouts
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Checkout
        Get
            Return CType(MyBase.Item(index), Checkout)
        End Get
    End Property

End Class
