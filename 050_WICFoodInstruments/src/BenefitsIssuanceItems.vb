' Typed collection of BenefitsIssuanceItem entries; its read-only indexer casts each base item
' with CType, which throws for any other type.
Imports DRALENIA.BPDS

Public Class BenefitsIssuanceItems
    Inherits BusinessObjectCollection


#Region "Properties"

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BenefitsIssuanceItem
        Get
            Return CType(MyBase.Item(index), BenefitsIssuanceItem)
        End Get
    End Property

#End Region

End Class
