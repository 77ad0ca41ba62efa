''' <summary>
''' A collection of AppOtherQuestion objects.
''' </summary>
Public Class AppOtherQuestions
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Casts the base collection's item to AppOtherQuestion; reading an element of another type
    ''' throws InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As AppOtherQuestion
        Get
            Return CType(MyBase.Item(index), AppOtherQuestion)
        End Get
        Set(ByVal Value As AppOtherQuestion)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
