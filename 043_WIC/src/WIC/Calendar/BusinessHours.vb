' Typed collection of BusinessHour ranges that can check an integer time against all of them.
Option Strict On

Imports DRALENIA.BPDS

Namespace WIC.Calendar

    Public Class BusinessHours
        Inherits BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As BusinessHour
            Get
                Return CType(MyBase.Item(index), BusinessHour)
            End Get
        End Property

        ''' <summary>
        ''' Returns True only when the value lies inside every range, bounds included, and returns
        ''' True for an empty collection. With ranges 800-1200 and 1300-1700, the value 1400 falls
        ''' outside the first range and returns False.
        ''' </summary>
        Public Function IsValidBusinessHour(ByVal businessHourAsInt As Integer) As Boolean
            Dim isValidTime As Boolean = True
            Dim bh As BusinessHour

            For Each bh In Me
                If businessHourAsInt < bh.StartTimeAsInt Or businessHourAsInt > bh.EndTimeAsInt Then
                    isValidTime = False
                End If
            Next
            Return isValidTime
        End Function
    End Class
End Namespace
