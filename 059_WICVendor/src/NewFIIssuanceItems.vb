''' <summary>
''' Typed collection whose default Item property casts each stored element to NewFIIssuanceItem on
''' read, so an element of another type raises InvalidCastException.
''' </summary>
Public Class NewFIIssuanceItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads Property Item(ByVal index As Integer) As NewFIIssuanceItem
        Get
            Return CType(MyBase.Item(index), NewFIIssuanceItem)
        End Get
        Set(ByVal Value As NewFIIssuanceItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
