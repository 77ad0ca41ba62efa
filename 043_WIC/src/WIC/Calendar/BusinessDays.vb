' Typed collection of BusinessDay objects; the indexer casts each base item and throws
' InvalidCastException for any other type.
Option Strict On
Imports DRALENIA.BPDS

Namespace WIC.Calendar
    Public Class BusinessDays
        Inherits BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As BusinessDay
            Get
                Return CType(MyBase.Item(index), BusinessDay)
            End Get
        End Property
    End Class
End Namespace
