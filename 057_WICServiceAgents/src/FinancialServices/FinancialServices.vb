Option Strict Off
Option Explicit On

Namespace FinancialServices

    ''' <summary>
    ''' The client of the FinancialServices web service that ServiceInstance hands out. The proxy itself
    ''' (its web methods, Url and events) is the one generated in WIC.LocalCache.FinancialServices.
    ''' </summary>
    Public Class FinancialServices
        Inherits Global.WIC.LocalCache.FinancialServices.FinancialServices

    End Class

End Namespace
