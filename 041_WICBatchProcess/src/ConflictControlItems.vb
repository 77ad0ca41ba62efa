Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

''' <summary>
''' Typed collection of ConflictControlItem over BusinessObjectCollection; the shadowing indexer
''' casts on read, so a stored item of another type raises InvalidCastException.
''' </summary>
Public Class ConflictControlItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As ConflictControlItem
        Get
            Return CType(MyBase.Item(index), ConflictControlItem)
        End Get
        Set(ByVal Value As ConflictControlItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
