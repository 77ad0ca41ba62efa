Namespace WIC.Calendar
    ''' <summary>
    ''' What the scheduling screens work from: the lookup lists, the masters (business days,
    ''' hours, holidays, resource schedules) and the scheduled items of the period shown. A holder
    ''' only; each stays Nothing until set.
    ''' </summary>
    Public Class AppointmentInfo

        Private mAppointmentLookup As AppointmentLookup
        Private mAppointmentMasters As AppointmentMasters
        Private mScheduleListItems As ScheduleListItems

        Public Property AppointmentLookup() As AppointmentLookup
            Get
                Return mAppointmentLookup
            End Get
            Set(ByVal Value As AppointmentLookup)
                mAppointmentLookup = Value
            End Set
        End Property

        Public Property AppointmentMasters() As AppointmentMasters
            Get
                Return mAppointmentMasters
            End Get
            Set(ByVal Value As AppointmentMasters)
                mAppointmentMasters = Value
            End Set
        End Property

        Public Property ScheduleListItems() As ScheduleListItems
            Get
                Return mScheduleListItems
            End Get
            Set(ByVal Value As ScheduleListItems)
                mScheduleListItems = Value
            End Set
        End Property
    End Class
End Namespace
