' Starts the Build Master Calendar application as a single instance. If another process with the
' same name exists, its window is restored and brought forward and this process exits. Otherwise
' remoting is configured and permissions are loaded for the user named in the first argument. The
' main form runs only for a user with at least one role, and any exception goes to the shared
' startup handler.
Imports WIC.Windows.Calendar
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.ServiceAgents

Public Class Startup

    Private Const MessageBoxCaption As String = "Build Master Calendar"

    <System.STAThread()> Public Shared Sub Main(ByVal args() As String)
        Try
            'Make sure only one set of the Calendar is running at any time
            WIC.Common.modDBHelper.SetSpriritRunMode()
            Dim Process() As System.Diagnostics.Process = WIC.Common.Utilities.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)
            Dim Search As System.Diagnostics.Process = Nothing
            Dim Hwnd As IntPtr = IntPtr.Zero
            Dim RetVal As Long
            ' UBound above zero means the lookup returned two or more processes; for example,
            ' UBound is 1 when one other copy runs beside this one.
            If UBound(Process) > 0 Then
                For Each Search In Process
                    If Search.MainWindowTitle.Trim.Length > 0 Then
                        Hwnd = Search.MainWindowHandle
                        Exit For
                    End If
                Next

                'A quick API call to set the running instance's window in the foreground
                RetVal = OpenIcon(Hwnd)
                RetVal = SetForegroundWindow(Hwnd)
                Return
            End If

            System.Runtime.Remoting.RemotingConfiguration.Configure(System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)
            Dim authenticationMgr As New WIC.Shared.Security.AuthenticationManager
            Dim appMgr As New WIC.Shared.Security.ApplicationManager
            ' With no command-line argument, args(0) throws, and the Catch below passes that to
            ' HandleStartupException.
            appMgr.GetUserPermissions(args(0), String.Empty)
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then
                Dim fm As New frmBuildMasterCalendar
                Application.Run(fm)
            End If
        Catch ex As Exception
            WIC.Common.Utilities.HandleStartupException(ex, "Master Calendar")
        End Try

    End Sub

    '  Declare Return value as type Integer
    Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

End Class
