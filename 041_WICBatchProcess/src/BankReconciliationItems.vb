''' <summary>
''' Class for holding multiple bank reconciliation items
''' </summary>
Public Class BankReconciliationItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As BankReconciliationItem
        Get
            ' Throws an InvalidCastException if the stored element is not a
            ' BankReconciliationItem.
            Return CType(MyBase.Item(index), BankReconciliationItem)
        End Get
    End Property

End Class
