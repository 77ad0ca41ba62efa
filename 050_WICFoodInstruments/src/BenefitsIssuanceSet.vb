Imports DRALENIA.BPDS

Public Class BenefitsIssuanceSet
    Inherits BusinessObjectCollection


#Region "Properties"

    ''' <summary>
    ''' Typed indexer of BenefitsIssuance entries; CType throws on any other type.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As BenefitsIssuance
        Get
            Return CType(MyBase.Item(index), BenefitsIssuance)
        End Get
        Set(ByVal Value As BenefitsIssuance)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
