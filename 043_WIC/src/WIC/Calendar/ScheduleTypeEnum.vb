' Defines two schedule kinds, 0 and 1; the other four names are aliases of them.
Imports System

Namespace WIC.Calendar
Public Enum ScheduleTypeEnum
    stAppointment = 0
    stGroupClass = 1
    Appointment = stAppointment
    AppointmentSchedule = stAppointment
    GroupClass = stGroupClass
    GroupAppointment = stGroupClass
End Enum
End Namespace
