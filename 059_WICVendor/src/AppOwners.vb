''' <summary>
''' A collection of AppOwner objects.
''' </summary>
Public Class AppOwners
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Casts the base collection's item to AppOwner; reading an element of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As AppOwner
        Get
            Return CType(MyBase.Item(index), AppOwner)
        End Get
        Set(ByVal Value As AppOwner)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
