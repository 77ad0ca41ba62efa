''' <summary>
''' Typed collection of BFCounselor items.
''' </summary>
<Serializable()> Public Class BFCounselors
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BFCounselor
        Get
            Return CType(MyBase.Item(index), BFCounselor)
        End Get
    End Property

End Class 'BFCounselors
