' Typed collection of BFCertificationPeriodsListItem objects. The shadowing default indexer
' returns the element at index as that type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class BFCertificationPeriodsListItems
    Inherits BusinessObjectCollection

#Region " Construction "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Public Properties "

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BFCertificationPeriodsListItem
        Get
            Return MyBase.Item(index)
        End Get
    End Property

#End Region

End Class
