' Typed collection of FoodBasketItem objects; the shadowing default Item casts on read, so a
' foreign element makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS

Public Class FoodBasketItems
    Inherits BusinessObjectCollection

#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As FoodBasketItem
        Get
            Return CType(MyBase.Item(index), FoodBasketItem)
        End Get
        Set(ByVal Value As FoodBasketItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
