' Typed collection of Hearing objects; the shadowing default Item casts on read, so a foreign
' element makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS

Public Class Hearings
    Inherits BusinessObjectCollection


#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As Hearing
        Get
            Return CType(MyBase.Item(index), Hearing)
        End Get
        Set(ByVal Value As Hearing)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
