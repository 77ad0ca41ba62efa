Imports WIC.Shared.Security
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Vendor
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp


''' <summary>
''' Application starting point
''' </summary>
''' <remarks>
''' This class is used to initialize the Vendor Folder application.
''' </remarks>
Public Class Startup

#Region "Private Constants"
   ' Constants
    Const MessageBoxCaption As String = "Vendor Folder"
#End Region ' Private Constants

    ' Add Main Routine to Startup application
    Public Shared Sub Main(ByVal args() As String)
        Try

            ''INC000003344147: Configure Debug/Test Remoting Paths
            modDBHelper.SetSpriritRunMode()

            ' This must run before any call below that goes through the remoting service agents.
            ' Those calls depend on the channels and types that the configuration file registers.
            RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, False)

            'Initialize Shared Data
            Dim _applicationManager As New ApplicationManager
            Dim _authenticationManager As New AuthenticationManager
            Dim _staffMemberInfo As New StaffMemberFactory
            ' The principal is set before permissions are loaded, so the lookups below run as the
            ' authenticated user.
            Thread.CurrentPrincipal = StaffMemberFactory.Create(_authenticationManager.CurrentUser, Nothing, Nothing)

            Dim location As WIC.Security.Location = _applicationManager.GetStateOfficeLocation(_authenticationManager.Locations)
            _applicationManager.GetUserPermissions(location.AgencyId, location.ClinicId)

            ' A user with no roles gets an exception. It is logged and then shown by the catch
            ' block below.
            If ApplicationManager.CurrentStaffMember.Roles.Count > 0 Then
                ' args(0) is the vendor id sent to GetVendorInfo. Any further arguments are
                ' ignored.
                If args.Length > 0 Then

                    Dim _translator As New Translator
                    Dim newVendorInfo As New VendorInfo
                    Dim _frmVendorFolder As New frmVendorFolder

                    Dim xmlString As String = ServiceInstance.VendorServices().GetVendorInfo(args(0))
                    _frmVendorFolder.VendorInfo = DirectCast(Utilities.FromXMLToObject(xmlString, GetType(VendorInfo)), VendorInfo) 'Do not translate this object

                    'Check to see if existing instance of vendor info is already opened
                    'If same instance is running, give a message box and do not
                    'allow start-up
                    Dim _isVendorAlreadypened As Boolean = False
                    ' Another process with the same name counts as a duplicate when its main
                    ' window title contains the vendor id, ignoring case. The id must stand alone,
                    ' so id "12" does not match a title containing "123". A process with no
                    ' window title never matches. Only the folder's own instances are read (under Mono a
                    ' process of the machine that ended after the list was taken threw on its name).
                    For Each thisProc As Process In WIC.Common.Utilities.GetProcessesByName(Process.GetCurrentProcess().ProcessName)
                        If Process.GetCurrentProcess().ProcessName = thisProc.ProcessName And Not Process.GetCurrentProcess().Id = thisProc.Id Then
                            If Regex.IsMatch(thisProc.MainWindowTitle, "(?<![0-9A-Za-z])" & Regex.Escape(CStr(_frmVendorFolder.VendorInfo.Vendor.VendorId)) & "(?![0-9A-Za-z])", RegexOptions.IgnoreCase) Then
                                _isVendorAlreadypened = True
                                Exit For
                            End If
                        End If
                    Next

                    If _isVendorAlreadypened Then
                        MsgBox("Another copy of folder for this Vendor is already opened. Please use the existing folder.", MsgBoxStyle.Information, MessageBoxCaption)
                        ' Leaves without opening a form and without logging anything.
                        Exit Sub
                    End If

                    Dim _resourceManager As ResourceManager = New ResourceManager()
                    _frmVendorFolder.Icon = _resourceManager.GetIcon(4172D)
                    Application.Run(_frmVendorFolder)
                Else
                    Throw New Exception("Invalid number of arguments.")
                End If
            Else
                Throw New Exception("You do not have sufficent privileges to run this application.")
            End If

        Catch ex As Exception
            ' BusinessObjectException is shown but not logged. If logging fails, that failure is
            ' swallowed so the message box below still appears.
            If Not ((TypeOf ex Is BusinessObjectException)) Then
                Try
                    Instance.SystemServicesAgent().SaveExceptionLog(New ExceptionLog(ex))
                Catch inner_ex As Exception
                    ' Might not even be able to log the error in which we will just display an error
                End Try
            End If
            ' This runs for every caught exception, whether or not it was logged.
            Utilities.HandleStartupException(ex, MessageBoxCaption)
        End Try

    End Sub


End Class ' Startup
