' Declares the callback signatures the DataSyncServices proxy raises when its background calls
' finish. Eleven of the twelve delegates take a call-specific args type that carries a result;
' only the SaveDSHistory delegate takes the bare AsyncCompletedEventArgs. A subscriber's method
' must match these parameters.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace DataSyncServices

    Public Delegate Sub FileLengthCompletedEventHandler(ByVal sender As Object, ByVal e As FileLengthCompletedEventArgs)
    Public Delegate Sub GetAllDSHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDSHistoryCompletedEventArgs)
    ''' <summary>
    ''' Its args type, defined in this namespace, returns a String Result that throws when the call
    ''' failed or was cancelled.
    ''' </summary>
    Public Delegate Sub GetChangedDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetChangedDataCompletedEventArgs)
    Public Delegate Sub GetDSHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDSHistoryCompletedEventArgs)
    Public Delegate Sub GetMembersTransferedCompletedEventHandler(ByVal sender As Object, ByVal e As GetMembersTransferedCompletedEventArgs)
    Public Delegate Sub GetOneChangedDataTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetOneChangedDataTableCompletedEventArgs)
    Public Delegate Sub GetSyncTablesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSyncTablesCompletedEventArgs)
    Public Delegate Sub IsConnectedCompletedEventHandler(ByVal sender As Object, ByVal e As IsConnectedCompletedEventArgs)
    Public Delegate Sub LogMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As LogMessagesCompletedEventArgs)
    Public Delegate Sub ProcessChangedDataCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessChangedDataCompletedEventArgs)
    ''' <summary>
    ''' Without a result, the handler can read only e.Error, e.Cancelled and e.UserState.
    ''' </summary>
    Public Delegate Sub SaveDSHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub SetClinicStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SetClinicStatusCompletedEventArgs)

End Namespace
