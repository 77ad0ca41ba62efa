''' <summary>
''' A collection of Abuse objects.
''' </summary>
Public Class Abuses
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Casts the base collection's item to Abuse; reading an element of any other type throws
    ''' InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As Abuse
        Get
            Return CType(MyBase.Item(index), Abuse)
        End Get
        Set(ByVal Value As Abuse)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
