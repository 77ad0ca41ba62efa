' Console loop that passes each input line to EZTwainIPC.ProcessInput until it returns False.
Option Explicit On
Option Strict On

Imports System

Module Main
    <STAThread()> _
    Sub Main()
        Dim ipc As EZTwainIPC = Nothing
        Try
            ipc = New EZTwainIPC()
            Do
            Loop While ipc.ProcessInput(Console.ReadLine())
        Finally
            ipc = Nothing
        End Try
    End Sub
End Module
