''' <summary>
''' Typed indexer that casts the base collection's item at an index to BankingPaidFileDetail.
''' </summary>
Public Class BankingPaidFileDetails
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BankingPaidFileDetail
        Get
            Return CType(MyBase.Item(index), BankingPaidFileDetail)
        End Get
    End Property

End Class
