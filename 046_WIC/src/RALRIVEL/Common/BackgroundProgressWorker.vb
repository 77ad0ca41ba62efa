Imports System.ComponentModel
Namespace WIC.Common
''' <summary>
''' This class is designed to work with BackgroundProgressDialog.
''' </summary>
Public Class BackgroundProgressWorker
    Inherits BackgroundWorker

#Region " Private Members "

    Private mLastProgressUpdate As Date
    Private mException As Exception
    Private mForm As BackgroundProgressDialog

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Outside an interactive session no dialog is made, and RunWorker takes the base path instead
    ''' of the async one.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal Title As String, ByVal ShowProgressDialog As Boolean)
        MyBase.New()

        'A UI form can only be shown when the process is interactive.
        If ShowProgressDialog AndAlso Environment.UserInteractive Then
            mForm = New BackgroundProgressDialog(Icon, Title)
        End If
    End Sub

    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal Title As String, ByVal DialogOptions As BackgroundProgressDialog.DialogOptions)
        MyBase.New()

        'A UI form can only be shown when the process is interactive.
        If Environment.UserInteractive Then
            mForm = New BackgroundProgressDialog(Icon, Title, DialogOptions)
        End If
    End Sub

#End Region

#Region " Protected Methods "

    Protected Overrides Sub OnDoWork(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            MyBase.OnDoWork(e)
        Finally
            If mForm IsNot Nothing Then
                'Make sure to close the dialog before leaving.
                Call mForm.CloseDialog()
                ' With the field cleared, later updates take the no-UI branch, and a second
                ' RunWorker call on this instance runs without a dialog.
                mForm = Nothing
            End If
        End Try
    End Sub

    Protected Overrides Sub HandleException(ByVal ex As System.Exception)
        'Handle any exceptions, but don't handle them when we're canceling. 
        'If we try to put up a MsgBox when the dialog is closing (the user canceling), 
        'the main thread can be left in a never-ending "waiting" state.
        If CancellationPending() = False Then
            ' Kept so CheckForException can rethrow it on the calling thread once the dialog is
            ' gone. Errors raised after cancellation are never recorded.
            mException = ex
            MyBase.HandleException(ex)
        End If
    End Sub

#End Region

#Region " Public Methods "

    Public Overrides Sub RunWorker()
        mException = Nothing
        Try
            If mForm IsNot Nothing Then
                Dim frm As BackgroundProgressDialog = mForm
                AddHandler frm.Shown, Sub() RunWorkerAsync()
                ' ShowDialog blocks until OnDoWork closes the dialog or the user cancels, so the
                ' async run is started once the dialog is shown. On cancel this returns at once, without waiting
                ' for the work to stop.
                If frm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then MyBase.CancelAsync() : Exit Sub
            Else
                MyBase.RunWorker()
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            ' This also runs on the cancel path, so an error recorded before the cancel still
            ' reaches the caller.
            CheckForException()
        End Try
    End Sub

    Public Overrides Sub RunWorker(ByVal argument As Object)
        mException = Nothing
        Try
            If mForm IsNot Nothing Then
                Dim frm As BackgroundProgressDialog = mForm
                AddHandler frm.Shown, Sub() RunWorkerAsync(argument)
                If frm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then MyBase.CancelAsync() : Exit Sub
            Else
                MyBase.RunWorker(argument)
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            CheckForException()
        End Try
    End Sub

    Public Sub CheckForException()
        If Me.mException Is Nothing = False Then
            Call Utilities.Rethrow(mException)
        End If
    End Sub

    ''' <summary>
    ''' True means the work should go on. False comes back when the worker is not busy, is
    ''' cancelling, or the dialog was cancelled.
    ''' </summary>
    Public Function SetLabel(ByVal Text As String) As Boolean

        If mForm IsNot Nothing Then

            If IsBusy() AndAlso CancellationPending() = False AndAlso mForm.SetLabel(Text) Then
                Return True
            End If

        Else

            'if no UI is shown just check if the async thread is working or not.
            If IsBusy() AndAlso CancellationPending() = False Then
                Return True
            End If

        End If

    End Function

    Public Function SetProgress(ByVal Value As Integer, Optional ByVal [Step] As Integer = 1) As Boolean

        If mForm IsNot Nothing Then

            'Showing every single progress update, for example when working
            'with a large dataset, makes the GUI update constantly and slows
            'down the overall process. With that in mind the GUI is updated
            'at most once every 25 milliseconds.

            Dim idt As Date = Date.Now()

            ' 1000 * 250 = 250,000 ticks of 100 ns, which is 25 ms. mLastProgressUpdate starts at
            ' Date.MinValue, so the first call always reaches the dialog. A skipped value is
            ' dropped and is not shown later.
            If (idt - mLastProgressUpdate).Ticks < 1000 * 250 Then
                'Skip this GUI update and just check if the async thread is working or not.
                Return IsBusy() AndAlso CancellationPending() = False
            Else
                'reset the ticks.
                mLastProgressUpdate = idt
            End If

            If IsBusy() AndAlso CancellationPending() = False AndAlso mForm.SetProgress(Value, [Step]) Then
                Return True
            End If

        Else

            'if no UI is shown just check if the async thread is working or not.
            If IsBusy() AndAlso CancellationPending() = False Then
                Return True
            End If

        End If

    End Function

    Public Function SetProgressRange(ByVal Minimum As Integer, ByVal Maximum As Integer) As Boolean

        If mForm IsNot Nothing Then

            If IsBusy() AndAlso CancellationPending() = False AndAlso mForm.SetProgressRange(Minimum, Maximum) Then
                Return True
            End If

        Else

            'if no UI is shown just check if the async thread is working or not.
            If IsBusy() AndAlso CancellationPending() = False Then
                Return True
            End If

        End If

    End Function

#End Region

End Class
End Namespace
