Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Closes every running instance of the program named processName (the process name, no
        ''' ".exe"), for example "MasterCalendar" when the participant list exits. Each instance is
        ''' asked to close its main window; one without a window is ended.
        ''' </summary>
        Public Shared Sub CloseApplicationInstances(ByVal processName As String)
            For Each instance As Process In Process.GetProcessesByName(processName)
                If Not instance.CloseMainWindow() Then
                    instance.Kill()
                End If
                instance.Close()
            Next
        End Sub

    End Class

End Namespace
