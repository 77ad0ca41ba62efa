Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace Global.WIC.LocalCache.DataSyncServicesMIMETO

    Public Delegate Sub GetAllMIMETO_ClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMIMETO_ClinicsCompletedEventArgs)
    Public Delegate Sub IsConnectedCompletedEventHandler(ByVal sender As Object, ByVal e As IsConnectedCompletedEventArgs)

End Namespace
