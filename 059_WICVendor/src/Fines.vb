' Typed collection of Fine objects; the shadowing default Item casts on read, so a foreign element
' makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS

Public Class Fines
    Inherits BusinessObjectCollection

#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As Fine
        Get
            Return CType(MyBase.Item(index), Fine)
        End Get
        Set(ByVal Value As Fine)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
