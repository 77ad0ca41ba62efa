Option Strict Off
Option Explicit On

Namespace CalendarServices

    ''' <summary>
    ''' The client of the CalendarServices web service that ServiceInstance hands out. The proxy itself
    ''' (its web methods, Url and events) is the one generated in WIC.LocalCache.CalendarServices.
    ''' </summary>
    Public Class CalendarServices
        Inherits Global.WIC.LocalCache.CalendarServices.CalendarServices

    End Class

End Namespace
