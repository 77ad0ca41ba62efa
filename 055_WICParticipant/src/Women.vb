''' <summary>
''' Typed collection of Woman objects; the shadowing indexer casts each stored item back to Woman,
''' throwing InvalidCastException for any other type.
''' </summary>
Public Class Women
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Sub New()
        MyBase.New()
    End Sub

    Default Public Shadows Property Item(ByVal index As Integer) As Woman
        Get
            Return CType(MyBase.Item(index), Woman)
        End Get
        Set(ByVal Value As Woman)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
