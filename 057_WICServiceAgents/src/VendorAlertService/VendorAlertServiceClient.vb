Option Strict Off
Option Explicit On

Namespace VendorAlertService

    ''' <summary>
    ''' The client of the VendorAlertService web service that ServiceInstance hands out. The proxy
    ''' itself (its web methods, Url and events) is the one generated in
    ''' WIC.LocalCache.VendorAlertService.
    ''' </summary>
    Public Class VendorAlertService
        Inherits Global.WIC.LocalCache.VendorAlertService.VendorAlertService

    End Class

End Namespace
