''' <summary>
''' Typed collection of InterviewAgencyRiskFactor whose indexer casts items from the base
''' collection; any other item type raises InvalidCastException.
''' </summary>
<Serializable()> _
Public Class InterviewAgencyRiskFactors
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"
    Default Overloads Overridable Property Item(ByVal index As Integer) As InterviewAgencyRiskFactor
        Get
            Return CType(MyBase.Item(index), InterviewAgencyRiskFactor)
        End Get
        Set(ByVal Value As InterviewAgencyRiskFactor)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
