Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Brings a date read from a service's XML onto this machine's calendar: a date that came in
        ''' as universal time is turned into local time, so date and month filters compare it with
        ''' local dates. A local or unspecified date is left as it is.
        ''' </summary>
        Public Shared Sub AdjustCalendarDate(ByRef value As Date)
            If value.Kind = DateTimeKind.Utc Then
                value = value.ToLocalTime()
            End If
        End Sub

    End Class

End Namespace
