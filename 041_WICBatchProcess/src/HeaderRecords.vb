Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

''' <summary>
''' Typed collection of HeaderRecord over BusinessObjectCollection; the read-only indexer casts each
''' item on read.
''' </summary>
Public Class HeaderRecords
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As HeaderRecord
        Get
            Return CType(MyBase.Item(index), HeaderRecord)
        End Get
    End Property
End Class
