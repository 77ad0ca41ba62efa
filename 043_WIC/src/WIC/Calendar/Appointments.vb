' Typed collection of Appointment objects; the indexer casts each base item and throws
' InvalidCastException for any other type.
Option Strict On

Imports DRALENIA.BPDS

Namespace WIC.Calendar

    Public Class Appointments
        Inherits BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As Appointment
            Get
                Return CType(MyBase.Item(index), Appointment)
            End Get
        End Property
    End Class
End Namespace
