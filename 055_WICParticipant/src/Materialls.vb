''' <summary>
''' Typed collection of Materiall objects; the shadowing default Item casts each base item, so
''' reading an element of another type throws InvalidCastException.
''' </summary>
Public Class Materialls
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Default Property Item(ByVal index As Integer) As Materiall
        Get
            Return CType(MyBase.Item(index), Materiall)
        End Get
        Set(ByVal Value As Materiall)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
