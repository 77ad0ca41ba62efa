' A hidden form whose window messages are offered to the native TWAIN message hook before default
' handling, once EZTwain.State() reports 4 or higher. Each message is copied into unmanaged memory
' for the hook, and a zero return counts as consumed. While Executing is set, each consumed
' message zeroes ExecutionTime, and setting Executing zeroes it too.
Imports System.Runtime.InteropServices

Public Class EZTwainMessagePump
    Inherits Form

    Private Declare Function TwainWndProc Lib "Eztwain4.dll" Alias "TWAIN_MessageHook" (ByVal hMessage As IntPtr) As Integer

    Const WM_CLOSE As Integer = 16

    Private mExecutionTime As Long
    Public Property ExecutionTime() As Long
        Set(ByVal value As Long)
            mExecutionTime = value
        End Set
        Get
            Return mExecutionTime
        End Get
    End Property

    Private mExecuting As Boolean
    Public Property Executing() As Boolean
        Set(ByVal value As Boolean)
            mExecuting = value
            ' Any assignment, True or False, restarts the time count.
            mExecutionTime = 0
        End Set
        Get
            Return mExecuting
        End Get
    End Property

    <System.Security.Permissions.SecurityPermissionAttribute(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Sub DefWndProc(ByRef m As System.Windows.Forms.Message)
        Dim bMessageProcessed As Boolean = False
        Dim writer As IntPtr = IntPtr.Zero

        ' Below state 4 the hook is skipped, so every message goes straight to default handling.
        If (EZTwain.State() >= 4) Then
            Try
                ' The hook takes a pointer, so the Message is copied into a block of its own size,
                ' which Finally frees even if the call throws.
                writer = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(Message)))
                Marshal.StructureToPtr(m, writer, True)

                'check for TWAIN Message
                bMessageProcessed = (TwainWndProc(writer) = 0)

            Catch ex As Exception
                ' A failed copy or hook call falls back to default handling instead of dropping
                ' the message.
                bMessageProcessed = False
            Finally
                If writer <> IntPtr.Zero Then
                    Marshal.FreeHGlobal(writer)
                    writer = IntPtr.Zero
                End If
            End Try
        End If

        If (bMessageProcessed = False) Then
            MyBase.DefWndProc(m)
        Else
            'its a TWAIN Message
            If (bMessageProcessed = True) Then
                'reset ExecutionTime
                If (mExecuting = True) Then
                    ' A consumed TWAIN message zeroes the counter only while Executing is True.
                    mExecutionTime = 0
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If (m.Msg = WM_CLOSE) Then
            Try

            Catch ex As Exception
            End Try
        End If

        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Zero size, no border and Visible False keep the window off screen while its handle still
    ''' receives messages.
    ''' </summary>
    Public Sub New()
        'this form is invisible 
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Width = 0
        Me.Height = 0
        Me.Visible = False
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub
    ''' <summary>
    ''' Shadows replaces the base call so the form is shown and restored before being raised and
    ''' focused.
    ''' </summary>
    Public Shadows Sub BringToFront()
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        MyBase.BringToFront()
        Me.Focus()
    End Sub
    Public Sub SendToBack()
        Me.Visible = False
    End Sub

End Class
