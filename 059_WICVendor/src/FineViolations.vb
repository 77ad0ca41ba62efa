' Typed collection of FineViolation objects; the default Item casts on read, so a foreign element
' makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS

Public Class FineViolations
    Inherits BusinessObjectCollection

    Public Shadows Default Property Item(ByVal index As Integer) As FineViolation
        Get
            Return CType(MyBase.Item(index), FineViolation)
        End Get
        Set(ByVal Value As FineViolation)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
