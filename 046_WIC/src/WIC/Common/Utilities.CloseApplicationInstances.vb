Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Closes every running instance of the program named processName (the process name, no
        ''' ".exe"), for example "MasterCalendar" when the participant list exits. Each instance is
        ''' asked to close its main window; one without a window is ended.
        ''' </summary>
        Public Shared Sub CloseApplicationInstances(ByVal processName As String)
            For Each instance As Process In GetProcessesByName(processName)
                If Not instance.CloseMainWindow() Then
                    instance.Kill()
                End If
                instance.Close()
            Next
        End Sub

        ''' <summary>
        ''' The running instances of the program named processName (no ".exe"), as
        ''' Process.GetProcessesByName gives them on Windows. Under Mono every program runs in a
        ''' process of the runtime, so there the program is the first ".exe" of its command line.
        ''' </summary>
        Public Shared Function GetProcessesByName(ByVal processName As String) As Process()
            If Type.GetType("Mono.Runtime") Is Nothing Then Return Process.GetProcessesByName(processName)
            Dim instances As New List(Of Process)
            For Each candidate As Process In Process.GetProcesses()
                Try
                    Dim arguments() As String = IO.File.ReadAllText("/proc/" & candidate.Id & "/cmdline").Split(ChrW(0))
                    Dim program As String = Array.Find(arguments, Function(argument) argument.EndsWith(".exe", StringComparison.OrdinalIgnoreCase))
                    If IO.Path.GetFileName(arguments(0)).StartsWith("mono") AndAlso program IsNot Nothing AndAlso _
                            String.Equals(IO.Path.GetFileNameWithoutExtension(program.Replace("\", "/")), processName, StringComparison.OrdinalIgnoreCase) Then
                        instances.Add(candidate)
                    End If
                Catch ex As IO.IOException
                    ' The process ended meanwhile.
                End Try
            Next
            Return instances.ToArray()
        End Function

    End Class

End Namespace
