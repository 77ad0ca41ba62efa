' Typed collection whose indexer returns the base item at that index cast to Fund.
Imports DRALENIA.BPDS

Public Class Funds
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As Fund
        Get
            Return CType(MyBase.Item(index), Fund)
        End Get

    End Property
End Class
