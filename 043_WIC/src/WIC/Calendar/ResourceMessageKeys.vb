Namespace WIC.Calendar
    ''' <summary>
    ''' Message ids of the resource messages the calendar writes to its logs, by name.
    ''' </summary>
    Public Enum ResourceMessageKeys
        ''' <summary>"Appointments are scheduled for this date."</summary>
        C20090 = 20090
    End Enum
End Namespace
