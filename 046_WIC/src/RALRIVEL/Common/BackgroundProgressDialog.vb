Imports System.Windows.Forms

Namespace WIC.Common
''' <summary>
''' To use this class properly you should use the following methods:
''' SetLabel, SetProgressRange, SetProgress.
''' </summary>
Public Class BackgroundProgressDialog

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Call InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal Title As String)
        Me.New()
        Me.Text = Title
        ' The dialog keeps its own copy of the icon. Nothing passes through unchanged.
        Me.Icon = Icon?.Clone
    End Sub

    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal Title As String, ByVal DialogOptions As DialogOptions)
        Me.New(Icon, Title)
        ' DisableUserClosingControls does the same as HideCancelButton Or HideClose, so combining
        ' them changes nothing.
        If (DialogOptions And DialogOptions.DisableUserClosingControls) <> 0 Then
            Me.btnCancel.Visible = False
            Me.ControlBox = False
        End If
        If (DialogOptions And DialogOptions.HideCancelButton) <> 0 Then
            Me.btnCancel.Visible = False
        End If
        If (DialogOptions And DialogOptions.HideClose) <> 0 Then
            Me.ControlBox = False
        End If
    End Sub

#End Region

#Region " Public Methods "

    Private Delegate Function SetLabelCallback(ByVal Text As String) As Boolean
    Public Function SetLabel(ByVal Text As String) As Boolean
        Try
            'InvokeRequired required compares the thread ID of the
            'calling thread to the thread ID of the creating thread.
            'If these threads are different, it returns true.
            If Me.InvokeRequired OrElse Me.lblProgress.InvokeRequired Then
                Dim d As New SetLabelCallback(AddressOf SetLabel)
                Return Me.Invoke(d, New Object() {Text})
            Else
                Me.lblProgress.Text = Text
                ' btnCancel carries DialogResult.Cancel, so after the user cancels this returns
                ' False and the worker stops.
                Return Me.DialogResult <> Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As System.InvalidOperationException
            ' A cross-thread failure that got past the InvokeRequired check is retried on the UI
            ' thread. Invoke blocks until it finishes.
            Dim d As New SetLabelCallback(AddressOf SetLabel)
            Return Me.Invoke(d, New Object() {Text})
        Catch ex As Exception
            Throw
        End Try
    End Function

    Private Delegate Function SetProgressRangeCallback(ByVal Minimum As Integer, ByVal Maximum As Integer) As Boolean
    Public Function SetProgressRange(ByVal Minimum As Integer, ByVal Maximum As Integer) As Boolean
        Try
            'InvokeRequired required compares the thread ID of the
            'calling thread to the thread ID of the creating thread.
            'If these threads are different, it returns true.
            If Me.InvokeRequired OrElse ProgressBar1.InvokeRequired Then
                Dim d As New SetProgressRangeCallback(AddressOf SetProgressRange)
                Return Me.Invoke(d, New Object() {Minimum, Maximum})
            Else
                ' The designer starts the bar as Marquee. Switching to Continuous is what makes
                ' Minimum, Maximum and Value show.
                ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
                ProgressBar1.Minimum = Minimum
                ProgressBar1.Maximum = Maximum
                ' Every new range restarts the bar at its minimum.
                ProgressBar1.Value = ProgressBar1.Minimum
                Return Me.DialogResult <> Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As System.InvalidOperationException
            Dim d As New SetProgressRangeCallback(AddressOf SetProgressRange)
            Return Me.Invoke(d, New Object() {Minimum, Maximum})
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' The parameters here are ([Step], Value), the reverse of SetProgress. Arguments bind by
    ''' position, so {Value, [Step]} still reaches SetProgress as Value, Step.
    ''' </summary>
    Private Delegate Function SetProgressCallback(ByVal [Step] As Integer, ByVal Value As Integer) As Boolean
    Public Function SetProgress(ByVal Value As Integer, Optional ByVal [Step] As Integer = 1) As Boolean
        Try
            'InvokeRequired required compares the thread ID of the
            'calling thread to the thread ID of the creating thread.
            'If these threads are different, it returns true.
            If Me.InvokeRequired OrElse ProgressBar1.InvokeRequired Then
                Dim d As New SetProgressCallback(AddressOf SetProgress)
                Return Me.Invoke(d, New Object() {Value, [Step]})
            Else
                ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
                ProgressBar1.Step = [Step]
                ProgressBar1.Value = Value
                Return Me.DialogResult <> Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As System.InvalidOperationException
            Dim d As New SetProgressCallback(AddressOf SetProgress)
            Return Me.Invoke(d, New Object() {Value, [Step]})
        Catch ex As Exception
            Throw
        End Try
    End Function

    Private Delegate Sub SetCloseDialogCallBack()
    Public Sub CloseDialog()
        Try

            If Me.InvokeRequired Then
                Dim d As New SetCloseDialogCallBack(AddressOf CloseDialog)
                Me.Invoke(d)
            Else
                ' Close ends the ShowDialog waiting in RunWorker. Close does not dispose a modal
                ' form, so Dispose is called explicitly.
                Call Close()
                Call Dispose()
            End If

        Catch ex As InvalidOperationException
            Dim d As New SetCloseDialogCallBack(AddressOf CloseDialog)
            Me.Invoke(d)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' These are bit flags that combine with Or. For example, 6 hides both the Cancel button and
    ''' the control box.
    ''' </summary>
    Enum DialogOptions
        DisableUserClosingControls = 1 << 0
        HideCancelButton = 1 << 1
        HideClose = 1 << 2
        ShowAllProgressInfo = 0
        ShowProgressBar = 0
    End Enum

#End Region

End Class
End Namespace
