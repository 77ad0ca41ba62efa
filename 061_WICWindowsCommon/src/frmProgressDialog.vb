' Runs a supplied background worker behind a modal dialog and mirrors its progress on screen.
' ShowDialog starts the worker, then enters the modal loop. The worker's stage events and
' ProgressChanged push text and percentages into the label and progress bar. Its completion or
' cancellation events set DialogResult and close the form. The worker is passed in through the
' constructor and held in a WithEvents field, so the Handles clauses below attach to it. SetLabel
' and SetProgress check InvokeRequired and marshal to the form's thread before touching controls.
Imports WIC.Common

Public Class frmProgressDialog

    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Private Members"

    ''' <summary>
    ''' Assigning this field, even through the property, moves every Handles clause below onto the
    ''' new worker.
    ''' </summary>
    Private WithEvents mBackgroundWorker As BackgroundWorker

#End Region

#Region "Private Methods"

    Private Property BackgroundWorker() As BackgroundWorker
        Get
            Return Me.mBackgroundWorker
        End Get
        Set(ByVal Value As BackgroundWorker)
            Me.mBackgroundWorker = Value
        End Set
    End Property

    Private Delegate Sub SetLabelCallback(ByVal Text As String)
    ''' <summary>
    ''' Off the form's thread, this calls itself again through Invoke, which waits until the label
    ''' is set. On that second pass InvokeRequired is False, so the text is assigned directly. An
    ''' InvalidOperationException is retried through Invoke the same way, and any other exception
    ''' goes back to the caller.
    ''' </summary>
    Private Sub SetLabel(ByVal Text As String)

        Try
            If Me.InvokeRequired OrElse Me.lblProgress.InvokeRequired Then
                Dim d As New SetLabelCallback(AddressOf SetLabel)
                Me.Invoke(d, New Object() {Text})
            Else
                Me.lblProgress.Text = Text
            End If
        Catch e As System.InvalidOperationException
            Dim d As New SetLabelCallback(AddressOf SetLabel)
            Me.Invoke(d, New Object() {Text})
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Delegate Sub SetProgressCallback(ByVal [Step] As Integer, ByVal Value As Integer)
    ''' <summary>
    ''' Uses the same marshalling as SetLabel. Switching Style to Continuous ends the marquee set in
    ''' the constructor, so the bar shows a real value from the first report on. Value must lie
    ''' within Minimum..Maximum, which the constructor sets to 0..100.
    ''' </summary>
    Private Sub SetProgress(ByVal [Step] As Integer, ByVal Value As Integer)

        Try
            If Me.InvokeRequired OrElse Me.ProgressBar1.InvokeRequired Then
                Dim d As New SetProgressCallback(AddressOf SetProgress)
                Me.Invoke(d, New Object() {[Step], Value})
            Else
                Me.ProgressBar1.Style = ProgressBarStyle.Continuous
                Me.ProgressBar1.Step = [Step]
                Me.ProgressBar1.Value = Value
            End If
        Catch e As System.InvalidOperationException
            Dim d As New SetProgressCallback(AddressOf SetProgress)
            Me.Invoke(d, New Object() {[Step], Value})
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' The worker is started before the modal loop, and the completion handlers end that loop by
    ''' closing the form with OK or Cancel. If starting or showing fails, the error is reported and
    ''' the form closes with Cancel.
    ''' </summary>
    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult
        Try
            Me.BackgroundWorker.RunWorkerAsync()
            Return MyBase.ShowDialog()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works like the parameterless overload, with the dialog shown over the given owner window.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult
        Try
            Me.BackgroundWorker.RunWorkerAsync()
            Return MyBase.ShowDialog(owner)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Function

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Icon must not be Nothing, because it is cloned so the form keeps its own copy. The bar runs
    ''' as a marquee over 0..100 until the first ProgressChanged arrives, and the wait cursor stays
    ''' for the dialog's life.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal Title As String, ByVal BackgroundWorker As BackgroundWorker)

        MyBase.New()

        Me.InitializeComponent() 'This call is required by the Windows Form Designer.

        'Add any initialization after the InitializeComponent() call.
        Me.Icon = CType(Icon.Clone, System.Drawing.Icon)
        Me.Text = Title

        Me.lblProgress.Text = String.Empty

        Me.ProgressBar1.Minimum = 0
        Me.ProgressBar1.Maximum = 100
        Me.ProgressBar1.Style = ProgressBarStyle.Marquee
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Step = 10

        ' Set before ShowDialog so the handlers are attached before the worker starts.
        Me.BackgroundWorker = BackgroundWorker

        Me.Cursor = Cursors.WaitCursor

    End Sub

#End Region

#Region "Private Event Handlers"

    ''' <summary>
    ''' This only requests cancellation, and only when the worker is running, not already
    ''' cancelling, and supports it. The form stays open until the worker raises its cancel or
    ''' completion event.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If Me.BackgroundWorker.IsBusy _
            AndAlso Not Me.BackgroundWorker.CancellationPending _
            AndAlso Me.BackgroundWorker.WorkerSupportsCancellation Then
                Me.BackgroundWorker.CancelAsync()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Closing is refused only while a busy worker cannot be cancelled. If it supports
    ''' cancellation, the form may close while it runs, and this handler does not ask it to stop.
    ''' </summary>
    Private Sub frmProgressDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.BackgroundWorker.IsBusy _
            AndAlso Not Me.BackgroundWorker.WorkerSupportsCancellation Then
                MsgBox("You may not cancel at this time.", MsgBoxStyle.Exclamation, Me.Text)
                e.Cancel = True
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmProgressDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Each stage handler, this one and the four that follow, shows e.Result as the label text only
    ''' when it is a String. Any other result is ignored and leaves the label unchanged.
    ''' </summary>
    Private Sub mBackgroundWorker_AfterProcessData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mBackgroundWorker.AfterProcessData
        Try
            If TypeOf (e.Result) Is String Then
                Me.SetLabel(CStr(e.Result))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mBackgroundWorker_AfterRetrieveData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mBackgroundWorker.AfterRetrieveData
        Try
            If TypeOf (e.Result) Is String Then
                Me.SetLabel(CStr(e.Result))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mBackgroundWorker_BeforeProcessData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mBackgroundWorker.BeforeProcessData
        Try
            If TypeOf (e.Result) Is String Then
                Me.SetLabel(CStr(e.Result))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mBackgroundWorker_BeforeRetrieveData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mBackgroundWorker.BeforeRetrieveData
        Try
            If TypeOf (e.Result) Is String Then
                Me.SetLabel(CStr(e.Result))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Errors the worker reports are shown unless a cancellation is pending, so failures raised
    ''' while it stops stay silent.
    ''' </summary>
    Private Sub mBackgroundWorker_ExceptionOccured(ByVal sender As Object, ByVal ex As System.Exception) Handles mBackgroundWorker.ExceptionOccured
        Try
            If Not Me.mBackgroundWorker.CancellationPending Then
                Me.HandleException(ex, Me.Text)
            End If
        Finally
        End Try
    End Sub

    Private Sub mBackgroundWorker_ProcessData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mBackgroundWorker.ProcessData
        Try
            If TypeOf (e.Result) Is String Then
                Me.SetLabel(CStr(e.Result))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A String UserState replaces the label text, and the percentage goes to the bar with a step
    ''' of 1. For example, a report of 45 turns off the marquee and sets the bar to 45.
    ''' </summary>
    Private Sub mBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles mBackgroundWorker.ProgressChanged
        Try
            If TypeOf (e.UserState) Is String Then
                Me.SetLabel(CStr(e.UserState))
            End If
            Me.SetProgress(1, e.ProgressPercentage)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mBackgroundWorker_RetrieveData(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mBackgroundWorker.RetrieveData
        Try
            If TypeOf (e.Result) Is String Then
                Me.SetLabel(CStr(e.Result))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel, which ends ShowDialog with that result.
    ''' </summary>
    Private Sub mBackgroundWorker_RunWorkerCancelled() Handles mBackgroundWorker.RunWorkerCancelled
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Handles three outcomes. An error is rethrown so the Catch reports it and closes with Cancel.
    ''' On cancellation, a String result is shown as a warning before closing with Cancel. On
    ''' success, the bar is filled to Maximum (100) and the form closes with OK.
    ''' </summary>
    Private Sub mBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mBackgroundWorker.RunWorkerCompleted
        Try
            If e.Error IsNot Nothing Then
                Throw e.Error
            ElseIf e.Cancelled Then
                If TypeOf (e.Result) Is String Then
                    MsgBox(e.Result, MsgBoxStyle.Exclamation, Me.Text)
                End If
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            Else
                Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            ' Nothing is reported when the run was cancelled, but the dialog still closes with
            ' Cancel either way.
            If Not e.Cancelled Then Me.HandleException(ex, Me.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

#End Region

End Class
