Option Strict Off
Option Explicit On

Namespace CaseLoadServices

    ''' <summary>
    ''' The client of the CaseLoadServices web service that ServiceInstance hands out. The proxy itself
    ''' (its web methods, Url and events) is the one generated in WIC.LocalCache.CaseLoadServices.
    ''' </summary>
    Public Class CaseLoadServices
        Inherits Global.WIC.LocalCache.CaseLoadServices.CaseLoadServices

    End Class

End Namespace
