' Typed collection of FinalDisposition objects; the shadowing default Item casts on read, so a
' stored element of another type makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS

Public Class FinalDispositions
    Inherits BusinessObjectCollection


#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As FinalDisposition
        Get
            Return CType(MyBase.Item(index), FinalDisposition)
        End Get
        Set(ByVal Value As FinalDisposition)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
