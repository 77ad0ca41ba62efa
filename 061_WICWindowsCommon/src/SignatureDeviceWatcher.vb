' Runs a background loop that raises CheckDevice once per interval. The loop ends when
' cancellation is requested or a handler sets e.Cancel. The wait is slept in 100 ms slices, so
' CancelAsync takes effect within one slice.
Imports WIC.Common
''' <summary>
''' Description of SignatureDeviceWatcher.
''' </summary>
Public Class SignatureDeviceWatcher
    Inherits BackgroundWorker
    Private mDelta As Integer = Integer.MinValue
    Private Const MinDelta As Integer = 100

    Public Event CheckDevice(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    Public Sub New(ByVal LoopDelta As Integer)
        ' Intervals below 100 ms are raised to 100; for example, 50 becomes 100.
        If LoopDelta < SignatureDeviceWatcher.MinDelta Then
            mDelta = SignatureDeviceWatcher.MinDelta
        Else
            mDelta = LoopDelta
        End If
    End Sub

    Protected Overridable Sub OnCheckDevice(ByVal e As System.ComponentModel.DoWorkEventArgs)
        RaiseEvent CheckDevice(Me, e)
    End Sub

    Protected Overrides Sub OnProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim counter As Integer ' call after we've elapsed that long, but we're testing for a cancel every minimum delta
        Do
            counter = 0
            ' The wait rounds up to a whole number of 100 ms slices. An interval of 1000 gives ten
            ' sleeps, and 250 gives three sleeps, which is 300 ms.
            Do While counter < mDelta AndAlso Not Me.CancellationPending
                System.Threading.Thread.Sleep(SignatureDeviceWatcher.MinDelta)
                counter += SignatureDeviceWatcher.MinDelta
            Loop

            ' No check is made if cancellation arrived during the wait.
            If Not Me.CancellationPending Then
                OnCheckDevice(e)
            End If
        Loop Until Me.CancellationPending OrElse e.Cancel
    End Sub
End Class
