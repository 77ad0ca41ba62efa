Imports System

Namespace WIC.Calendar
''' <summary>
''' Explicit values keep each member's number the same even if the members are reordered.
''' </summary>
Public Enum ScheduleTypeEnum
    stAppointment = 0
    stGroupClass = 1
End Enum
End Namespace
