''' <summary>
''' A collection of ActionDate objects.
''' </summary>
Public Class ActionDates
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Casts the base collection's item to ActionDate; reading an element of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As ActionDate
        Get
            Return CType(MyBase.Item(index), ActionDate)
        End Get
        Set(ByVal Value As ActionDate)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
