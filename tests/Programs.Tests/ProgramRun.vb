Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Runs a program's Main on an STA thread of its own while this thread watches Application.OpenForms: each message box
''' (Mono's MessageBox+MessageBoxForm, which MsgBox shows too) is recorded with its caption and text and closed, and any
''' other form that opens (a main window, a dialog) is recorded and closed as well. Gives up after a timeout.
''' </summary>
Public Class ProgramRun

    ''' <summary>A message box the program showed.</summary>
    Public Structure Message
        Public Caption As String
        Public Text As String
        Public Overrides Function ToString() As String
            Return Caption & ": " & Text
        End Function
    End Structure

    Private Const MessageBoxFormName As String = "System.Windows.Forms.MessageBox+MessageBoxForm"

    Public ReadOnly Messages As New List(Of Message)
    ''' <summary>The other forms that opened, as "type name: caption".</summary>
    Public ReadOnly Windows As New List(Of String)
    ''' <summary>What escaped Main, if anything.</summary>
    Public Exception As Exception
    ''' <summary>Main had not returned when the timeout ran out.</summary>
    Public TimedOut As Boolean

    Public Shared Function Run(main As Action, Optional timeoutSeconds As Integer = 90) As ProgramRun
        Dim result As New ProgramRun
        Dim before As New HashSet(Of Form)(OpenForms())
        Dim program As New Thread(Sub()
                                      Try
                                          main()
                                      Catch ex As Exception
                                          result.Exception = ex
                                      End Try
                                  End Sub)
        program.SetApartmentState(ApartmentState.STA)
        program.IsBackground = True
        program.Start()

        Dim closing As New Dictionary(Of Form, Date)
        Dim deadline As Date = Now.AddSeconds(timeoutSeconds)
        Do While Not program.Join(50)
            If Now > deadline Then
                result.TimedOut = True
                Exit Do
            End If
            For Each form As Form In OpenForms()
                If before.Contains(form) OrElse Not form.IsHandleCreated OrElse Not form.Visible Then Continue For
                Dim lastClose As Date
                If closing.TryGetValue(form, lastClose) Then
                    ' Still open: ask again now and then, in case the first request came before its loop ran.
                    If Now.Subtract(lastClose).TotalSeconds < 1 Then Continue For
                Else
                    result.Record(form)
                End If
                closing(form) = Now
                Try
                    form.BeginInvoke(New MethodInvoker(AddressOf form.Close))
                Catch ex As Exception
                    ' The form went away meanwhile.
                End Try
            Next
        Loop
        Return result
    End Function

    Private Sub Record(form As Form)
        If form.GetType().FullName = MessageBoxFormName Then
            Dim textField As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Messages.Add(New Message With {.Caption = form.Text, .Text = CStr(textField.GetValue(form))})
        Else
            Windows.Add(form.GetType().FullName & ": " & form.Text)
        End If
    End Sub

    ''' <summary>A copy of Application.OpenForms, taken again when another thread changes it meanwhile.</summary>
    Private Shared Function OpenForms() As List(Of Form)
        For attempt As Integer = 1 To 20
            Try
                Return Application.OpenForms.Cast(Of Form)().ToList()
            Catch ex As InvalidOperationException
                Thread.Sleep(10)
            End Try
        Next
        Return New List(Of Form)
    End Function

    Public Overrides Function ToString() As String
        Return "messages [" & String.Join(" | ", Messages) & "], windows [" & String.Join(" | ", Windows) & "]" &
            If(Exception IsNot Nothing, ", exception " & Exception.ToString(), "") & If(TimedOut, ", timed out", "")
    End Function

End Class
