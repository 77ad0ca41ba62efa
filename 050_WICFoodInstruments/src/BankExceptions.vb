''' <summary>
''' Typed collection whose default indexer returns the base item at a position, cast to
''' BankException.
''' </summary>
Public Class BankExceptions
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As BankException
        Get
            Return CType(MyBase.Item(index), BankException)
        End Get
    End Property

End Class
