' Typed collection whose indexer casts base items to HighRiskVolumeScore; an item of another type
' throws on access.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class HighRiskVolumeScores
    Inherits BusinessObjectCollection
   
    Default Readonly Property Item(ByVal index As Integer) As HighRiskVolumeScore
        Get
            Return CType(MyBase.Item(index), HighRiskVolumeScore)
        End Get
    End Property

End Class
