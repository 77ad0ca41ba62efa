' Typed collection of AppointmentType objects; the indexer casts each base item and throws
' InvalidCastException for any other type.
Option Strict On

Imports DRALENIA.BPDS

Namespace WIC.Calendar
    Public Class AppointmentTypes
        Inherits BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As AppointmentType
            Get
                Return CType(MyBase.Item(index), AppointmentType)
            End Get
        End Property
    End Class
End Namespace
