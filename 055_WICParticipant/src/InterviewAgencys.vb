''' <summary>
''' Typed collection of InterviewAgency whose default indexer casts each stored item from the base
''' collection and writes values straight through.
''' </summary>
<Serializable()> _
Public Class InterviewAgencys
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

    Default Overloads Overridable Property Item(ByVal index As Integer) As InterviewAgency
        Get
            Return CType(MyBase.Item(index), InterviewAgency)
        End Get
        Set(ByVal Value As InterviewAgency)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
