Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

''' <summary>
''' Typed collection of FileTrailer over BusinessObjectCollection; the read-only indexer casts each
''' item on read.
''' </summary>
Public Class FileTrailers
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FileTrailer
        Get
            Return CType(MyBase.Item(index), FileTrailer)
        End Get
    End Property


End Class
