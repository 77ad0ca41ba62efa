' Typed collection of FirstDenialLetterReturned objects; the default Item casts on read, so a
' stored element of another type makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS

Public Class FirstDenialLetterReturns
    Inherits BusinessObjectCollection

#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As FirstDenialLetterReturned
        Get
            Return CType(MyBase.Item(index), FirstDenialLetterReturned)
        End Get
        Set(ByVal Value As FirstDenialLetterReturned)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
