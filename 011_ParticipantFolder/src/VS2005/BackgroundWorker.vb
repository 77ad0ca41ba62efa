Namespace VS2005
''' <summary>
''' Runs the DoWork handlers on a thread-pool thread and then raises RunWorkerCompleted on that
''' same thread with the handlers' Result, the exception they threw (if any) and their Cancel.
''' </summary>
Public Class BackgroundWorker
    Inherits System.ComponentModel.Component

    ' Events.
    Public Event DoWork As DoWorkEventHandler
    Public Event ProgressChanged As ProgressChangedEventHandler
    Public Event RunWorkerCompleted As RunWorkerCompletedEventHandler

    ' Methods.
    Public Sub RunWorkerAsync(ByVal argument As Object)
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf Me.DoWorkOnThread, argument)
    End Sub

    Private Sub DoWorkOnThread(ByVal argument As Object)
        Dim e As New DoWorkEventArgs(argument)
        Dim runException As System.Exception = Nothing
        Try
            RaiseEvent DoWork(Me, e)
        Catch ex As System.Exception
            runException = ex
        End Try
        RaiseEvent RunWorkerCompleted(Me, New RunWorkerCompletedEventArgs(e.Result, runException, e.Cancel))
    End Sub
End Class
End Namespace
