' Typed collection of ProcessControl records; the default indexer returns the base item at index
' as a ProcessControl.
Imports DRALENIA.BPDS.Base
Public Class ProcessControls
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Indexors"

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ProcessControl
        Get
            Return CType(MyBase.Item(index), Object)
        End Get
    End Property

#End Region

End Class
