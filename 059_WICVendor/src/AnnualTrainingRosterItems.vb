''' <summary>
''' A collection of AnnualTrainingRosterItem objects.
''' </summary>
Public Class AnnualTrainingRosterItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Returns the base collection's item cast to AnnualTrainingRosterItem; an element of another
    ''' type makes the read throw InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As AnnualTrainingRosterItem
        Get
            Return CType(MyBase.Item(index), AnnualTrainingRosterItem)
        End Get
        Set(ByVal Value As AnnualTrainingRosterItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
