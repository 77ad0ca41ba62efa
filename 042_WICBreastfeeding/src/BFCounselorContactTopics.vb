''' <summary>
''' Typed collection of BFCounselorContactTopic items.
''' </summary>
<Serializable()> Public Class BFCounselorContactTopics
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer over the base collection. An element of another type makes the CType cast
    ''' throw InvalidCastException.
    ''' </summary>
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFCounselorContactTopic
        Get
            Return CType(MyBase.Item(index), BFCounselorContactTopic)
        End Get
    End Property

End Class 'BFCounselorContactTopics
