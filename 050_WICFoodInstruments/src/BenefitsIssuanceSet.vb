Imports DRALENIA.BPDS

Public Class BenefitsIssuanceSet
    Inherits BusinessObjectCollection


#Region "Properties"

    ''' <summary>
    ''' Typed read-only indexer returning BenefitsIssuance entries; CType throws on any other type.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BenefitsIssuance
        Get
            Return CType(MyBase.Item(index), BenefitsIssuance)
        End Get
    End Property

#End Region

End Class
