''' <summary>
''' Typed collection of FinancialAccount objects whose default indexer casts each base element to
''' FinancialAccount.
''' </summary>
Public Class FinancialAccounts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "
    Public Default ReadOnly Property Item(ByVal index As Integer) As FinancialAccount
        Get
            Return CType(MyBase.Item(index), FinancialAccount)
        End Get
    End Property
#End Region

End Class
