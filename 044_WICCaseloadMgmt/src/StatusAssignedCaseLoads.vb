''' <summary>
''' Typed collection whose default indexer casts each stored business object to
''' StatusAssignedCaseLoad, so callers can index it directly.
''' </summary>
Public Class StatusAssignedCaseLoads
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As StatusAssignedCaseLoad
        Get
            Return CType(MyBase.Item(index), StatusAssignedCaseLoad)
        End Get
    End Property
End Class
