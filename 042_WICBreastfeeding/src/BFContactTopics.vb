''' <summary>
''' Typed collection of BFContactTopic items.
''' </summary>
<Serializable()> Public Class BFContactTopics
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFContactTopic
        Get
            Return CType(MyBase.Item(index), BFContactTopic)
        End Get
    End Property

End Class 'BFContactTopics
