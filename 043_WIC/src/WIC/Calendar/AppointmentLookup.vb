' Extends ScheduleLookup with three lookup collections that the caller supplies. Each is stored in
' its own private field and handed back unchanged by its property.
Namespace WIC.Calendar
    ''' <summary>
    ''' Lookup lists for scheduling (statuses, types, resources) that the caller sets. These
    ''' properties hold references and load nothing.
    ''' </summary>
    Public Class AppointmentLookup
        Inherits ScheduleLookup

        ''' <summary>
        ''' Each field is written only by its property setter, so a property read before its setter
        ''' has run returns Nothing.
        ''' </summary>
        Private mWicStatuses As Common.WicStatuses
        Private mAppointmentTypes As AppointmentTypes
        Private mAppointmentResources As AppointmentResources

        Public Property WicStatuses() As Common.WicStatuses
            Get
                Return mWicStatuses
            End Get
            Set(ByVal Value As Common.WicStatuses)
                mWicStatuses = Value
            End Set
        End Property

        Public Property AppointmentTypes() As AppointmentTypes
            Get
                Return mAppointmentTypes
            End Get
            Set(ByVal Value As AppointmentTypes)
                mAppointmentTypes = Value
            End Set
        End Property

        Public Property AppointmentResources() As AppointmentResources
            Get
                Return mAppointmentResources
            End Get
            Set(ByVal Value As AppointmentResources)
                mAppointmentResources = Value
            End Set
        End Property
    End Class
End Namespace
