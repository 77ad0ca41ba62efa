' Extends ScheduleMasters with one settable ResourceSchedules collection held in a private field,
' with no logic beyond storing and returning it.
Namespace WIC.Calendar
    Public Class AppointmentMasters
        Inherits ScheduleMasters

        Private mResourceSchedules As ResourceSchedules

        Public Property ResourceSchedules() As ResourceSchedules
            Get
                Return mResourceSchedules
            End Get
            Set(ByVal Value As ResourceSchedules)
                mResourceSchedules = Value
            End Set
        End Property
    End Class
End Namespace
