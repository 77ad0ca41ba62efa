Imports Wic.Common
Imports System.Runtime.InteropServices
Imports Wic.Shared.Security
Imports Wic.Reporting
Imports Wic.ServiceAgents
Imports Wic.Participant
Imports Wic.LocalCache
Imports Wic.Windows.Common


''' <summary>
''' Entry point for the folder process of one client, whose ID comes in the first argument.
''' </summary>
Public Class Startup
    Private Const MessageBoxCaption As String = "Participant Folder"
    Private Const CGSCaption As String = "CGS"

#Region " SetForegroundWindow "
    ' Activate current instance
    <DllImport("user32", EntryPoint:="OpenIcon", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True)> _
    Private Shared Function NativeOpenIcon(ByVal hwnd As IntPtr) As <MarshalAs(UnmanagedType.Bool)> Boolean
    End Function

    Public Shared Function OpenIcon(ByVal hwnd As Long) As Long
        Return If(NativeOpenIcon(New IntPtr(hwnd)), 1L, 0L)
    End Function

    <DllImport("user32", EntryPoint:="SetForegroundWindow", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True)> _
    Private Shared Function NativeSetForegroundWindow(ByVal hwnd As IntPtr) As <MarshalAs(UnmanagedType.Bool)> Boolean
    End Function

    Public Shared Function SetForegroundWindow(ByVal hwnd As Long) As Long
        Return If(NativeSetForegroundWindow(New IntPtr(hwnd)), 1L, 0L)
    End Function
#End Region

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)

        Dim myAppAlert As WIC.Participant.AlertListItems
        Dim myAlert As New WIC.Participant.Alerts
        Dim m_applicationManager As ApplicationManager
        Dim m_authenticationManager As AuthenticationManager
        Dim InvokeCGS As Boolean = False
        Dim external_StateWicId As String = "#MSG#"
        Dim participant As WIC.Participant.Participant
        Dim ParticipantFolder As frmParticipantFolder
        Dim obj As Object
        Dim IsTransferred As Boolean = False
        ' An entry in this cache under a client ID is read below as the window handle of that
        ' client's open folder.
        Dim cache As New MemoryMappedCache.Cache("SpiritCache")
        Dim resMgr As ResourceManager


        Try
            modDBHelper.SetSpriritRunMode()
            If args.Length > 0 Then
                Logger.Write("PF - Start - " & args(0))
                'SPR-3511: Maintain synchronization between parent and child folder
                external_StateWicId = args(0)
                WIC.Common.Utilities.SetApplicationMode(args)
                'check is folder is opened or not
                Dim restored As Boolean = False
                Try
                    ' Any failure before the window is restored, including no entry for the ID,
                    ' falls to the catch and a new folder opens normally.
                    obj = cache.Contents(external_StateWicId)
                    If obj Is Nothing = False Then
                        Dim handle As Long = obj.ToInt32()
                        Dim var As Long = OpenIcon(handle)
                        ' Only when the existing window is restored does this process report it
                        ' and stop; otherwise it goes on to open a folder itself.
                        If var Then
                            restored = True
                            Dim inputs As New List(Of String())
                            Dim input As String() = New String() {"@StateWicId", CStr(22), "8", external_StateWicId}
                            inputs.Add(input)

                            ' This branch returns early, so it repeats the remoting setup and
                            ' permission load done further down.
                            System.Runtime.Remoting.RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

                            m_authenticationManager = New AuthenticationManager
                            m_applicationManager = New ApplicationManager

                            ' With exactly three arguments the second permission value is passed
                            ' empty; otherwise args(2) is used.
                            If args.Length = 3 Then
                                m_applicationManager.GetUserPermissions(args(1), "")
                            Else
                                m_applicationManager.GetUserPermissions(args(1), args(2))
                            End If

                            Dim par As DataSet
                            par = WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet("GetParticipantName", inputs.ToArray, False)
                            If par.Tables(0).Rows.Count > 0 Then
                                ' Columns are read by position: 0 first name, 1 middle name, 2
                                ' last name.
                                Dim firstName, lastName, middleName As String
                                firstName = CStr(par.Tables(0).Rows(0)(0))
                                lastName = CStr(par.Tables(0).Rows(0)(2))
                                middleName = CStr(par.Tables(0).Rows(0)(1))
                                ' Example: "Ann", "B", "Lee" gives "Ann B. Lee's folder is already
                                ' open."; a blank middle name gives "Ann Lee's folder is already
                                ' open."
                                Dim partName As String = firstName.Trim + " "
                                If middleName.Trim.Length > 0 Then
                                    partName = partName + middleName.Trim + ". "
                                End If
                                partName = partName + lastName.Trim + "'s folder is already open."
                                MsgBox(partName, MsgBoxStyle.Information, MessageBoxCaption)
                                Dim a As Long = SetForegroundWindow(handle)
                            Else
                                ' With no name row for the ID, the open window is still reported
                                ' and brought forward.
                                MsgBox("Folder is already open.", MsgBoxStyle.Information, MessageBoxCaption)
                                Dim a As Long = SetForegroundWindow(handle)
                            End If
                            ' Returning skips Application.Run, so only the existing window stays
                            ' open.
                            Return
                        End If
                    End If
                Catch ex As Exception
                    If restored Then Throw
                    ' item not found
                End Try

                Dim index As Short
                For index = 0 To args.Length - 1

                    ' Upper-casing makes the match case-insensitive, and the flag may sit at any
                    ' argument position.
                    Dim argument As String = args(index).ToString.ToUpper

                    If argument = CGSCaption Then
                        InvokeCGS = True
                        Exit For
                    End If
                Next

                System.Runtime.Remoting.RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

                m_authenticationManager = New AuthenticationManager
                m_applicationManager = New ApplicationManager

                If args.Length = 3 Then
                    m_applicationManager.GetUserPermissions(args(1), "")
                Else
                    m_applicationManager.GetUserPermissions(args(1), args(2))
                End If


                ' The transfer flag is read only with exactly five arguments and only for the
                ' exact text "TRUE".
                If args.Length = 5 Then
                    If args(4) = "TRUE" Then IsTransferred = True
                End If



                ParticipantFolder = New frmParticipantFolder()
                ParticipantFolder.Visible = False

                ParticipantFolder.InvokeCGS = InvokeCGS
                ParticipantFolder.StateWICId = external_StateWicId
                ParticipantFolder.IsTransferred = IsTransferred

                ' Opacity 0 keeps the form unseen even after Application.Run shows it.
                ParticipantFolder.Opacity = 0
                Application.Run(ParticipantFolder)

            Else
                ' Reached only when no arguments are given.
                Throw New System.Exception("Invalid number of arguments.")
            End If

        Catch sqlException As SqlClient.SqlException

            ' There can be one issue with SQL exception. In Terminal Service clients,
            ' data provider gets loaded when user traverses through various windows.
            ' Subsequent call to load data provider by Wic.Core can throw exception
            ' if the existing connection has been closed when API is started. Secondly
            ' any unhandled exception in the application would also cause the application
            ' to stop because there is no main UI and the monitor thread which provides
            ' services to the application exists in this process. The only solution to this
            ' inconsistency is to develope Windows API process based on command line 
            ' arguments to have user credentials and initial configuration inputs and 
            ' develope a windows service which can monitor, restart the process in case
            ' of failure.
            WindowsFormUtilities.HandleSQLException(sqlException, MessageBoxCaption)
            ' Each handler reports the error and then exits, so a failed startup leaves no folder
            ' open.
            Application.Exit()
        Catch webException As Net.WebException
            WindowsFormUtilities.HandleWebException(webException, MessageBoxCaption)
            Application.Exit()
        Catch exception As Exception
            WIC.Common.Utilities.HandleStartupException(exception, MessageBoxCaption)
            Application.Exit()
        Finally
            myAppAlert = Nothing
            participant = Nothing
            m_applicationManager = Nothing
            myAlert = Nothing
            resMgr = Nothing
        End Try

    End Sub

End Class
