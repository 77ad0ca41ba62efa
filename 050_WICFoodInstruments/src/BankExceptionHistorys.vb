''' <summary>
''' Typed collection whose default indexer returns the base item at a position, cast to
''' BankExceptionHistory.
''' </summary>
Public Class BankExceptionHistorys
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BankExceptionHistory
        Get
            Return CType(MyBase.Item(index), BankExceptionHistory)
        End Get
    End Property

End Class
