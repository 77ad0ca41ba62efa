' Typed collection of FiscalYear objects; the shadowing indexer casts the base item, so an entry
' of another type throws InvalidCastException.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Data
Public Class FiscalYears
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Methods"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FiscalYear
        Get
            Return CType(MyBase.Item(index), FiscalYear)
        End Get
    End Property
#End Region

End Class
