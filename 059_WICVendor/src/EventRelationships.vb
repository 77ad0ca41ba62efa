' Typed collection of EventRelationship objects: the shadowing default Item casts each element on
' read, so a stored element of another type makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class EventRelationships
    Inherits BusinessObjectCollection

    Public Shadows Default Property Item(ByVal index As Integer) As EventRelationship
        Get
            Return CType(MyBase.Item(index), EventRelationship)
        End Get
        Set(ByVal Value As EventRelationship)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
