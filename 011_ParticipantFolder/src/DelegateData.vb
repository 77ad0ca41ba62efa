''' <summary>
''' Declares event-handler delegate signatures for background work, progress reports and completion,
''' each taking a sender and an event-args object, once at root level and again inside VS2005.
''' </summary>
Public Delegate Sub DoWorkEventHandler(ByVal sender As Object, _
            ByVal e As DoWorkEventArgs)

Public Delegate Sub ProgressChangedEventHandler( _
            ByVal sender As Object, ByVal e As ProgressChangedEventArgs)

Public Delegate Sub RunWorkerCompletedEventHandler( _
            ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
Namespace VS2005
''' <summary>
''' Inside VS2005, these argument type names resolve to the VS2005 event-args classes declared in
''' the same namespace.
''' </summary>
Public Delegate Sub DoWorkEventHandler(ByVal sender As Object, _
            ByVal e As DoWorkEventArgs)

Public Delegate Sub ProgressChangedEventHandler( _
            ByVal sender As Object, ByVal e As ProgressChangedEventArgs)

Public Delegate Sub RunWorkerCompletedEventHandler( _
            ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
End Namespace
