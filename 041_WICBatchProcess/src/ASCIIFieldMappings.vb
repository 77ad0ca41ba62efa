''' <summary>
''' Typed ArrayList of ASCIIFieldMapping; the indexer casts on read, so a non-mapping item added
''' through the base methods raises InvalidCastException there.
''' </summary>
<Serializable()> Public Class ASCIIFieldMappings
    Inherits ArrayList

    Default Public Shadows Property Item(ByVal index As Integer) As ASCIIFieldMapping
        Get
            Return CType(MyBase.Item(index), ASCIIFieldMapping)
        End Get
        Set(ByVal Value As ASCIIFieldMapping)
            MyBase.Item(index) = Value
        End Set
    End Property


End Class
