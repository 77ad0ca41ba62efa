Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

''' <summary>
''' Typed collection of CurrentlyExecuting over BusinessObjectCollection; the shadowing indexer
''' casts on read, so a stored item of another type raises InvalidCastException.
''' </summary>
Public Class CurrentlyExecutingItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As CurrentlyExecuting
        Get
            Return CType(MyBase.Item(index), CurrentlyExecuting)
        End Get
        Set(ByVal Value As CurrentlyExecuting)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
