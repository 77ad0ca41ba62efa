''' <summary>
''' Serializable, typed collection of HealthNote whose indexer hides the base one and converts each
''' entry to HealthNote with CType.
''' </summary>
<Serializable()> _
Public Class HealthNotes : Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Class Variables "
    Default Public Shadows Property Item(ByVal Index As Integer) As HealthNote
        Get
            Return CType(MyBase.Item(Index), HealthNote)
        End Get
        Set(ByVal value As HealthNote)
            MyBase.Item(Index) = value
        End Set
    End Property
#End Region

End Class
