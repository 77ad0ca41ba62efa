Imports System.Diagnostics
Imports System.IO

''' <summary>
''' Starts the SQL Server stand-in (StandInServer) and the central web services stand-in (bin/WicServicesStandIn.exe) on
''' free ports, the latter in a fresh working folder, for the tests of one class, and stops them afterwards.
''' </summary>
Public Class WebServicesStandIn
    Implements IDisposable

    Public ReadOnly Sql As New StandInServer()
    Private ReadOnly mProcess As Process
    Private ReadOnly mFolder As String
    Public ReadOnly Url As String

    Public Sub New()
        Dim binFolder As String = Path.GetDirectoryName(GetType(WebServicesStandIn).Assembly.Location)
        mFolder = Path.Combine(Path.GetTempPath(), "wic-services-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(mFolder)
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(binFolder, "WicServicesStandIn.exe") & """ -port 0 -sqlport " & Sql.Port)
        info.WorkingDirectory = mFolder
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        mProcess = Process.Start(info)
        Url = System.Text.RegularExpressions.Regex.Match(mProcess.StandardOutput.ReadLine(), "http://\S+/").Value
        ' Its log is read to the end, so that a full pipe never stops it.
        Dim pump As New Threading.Thread(Sub() mProcess.StandardOutput.ReadToEnd())
        pump.IsBackground = True
        pump.Start()
        ' The central database is made from db/schema.sql on its first use; that is waited for here, not inside a test.
        Using warmUp As New System.Data.SqlClient.SqlConnection("Data Source=127.0.0.1," & Sql.Port & ";Initial Catalog=WICCentral;User ID=wic;Password=wic;Connect Timeout=180")
            warmUp.Open()
        End Using
    End Sub

    ''' <summary>A data-layer helper on the central database.</summary>
    Public Function NewCentralHelper() As DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper
        Return New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper("127.0.0.1," & Sql.Port, "tester", "WICCentral", "wic", "wic")
    End Function

    ''' <summary>
    ''' Makes this process a workstation online with the stand-in as its WicServicesURL, running as the user with that
    ''' password (the clients send it, as the programs do from the user logged in).
    ''' </summary>
    Public Sub WorkOnlineAs(ByVal userId As String, ByVal password As String)
        Sql.UseAsLocalDatabase()
        Dim settings As WIC.Common.SessionSettings = WIC.Common.SessionSettings.Load()
        settings.IsOnLine = True
        settings.WicServicesURL = Url & "Wic.Services/"
        Dim file As String = Path.Combine(mFolder, "SessionSettings.xml")
        Using writer As New StreamWriter(file)
            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WIC.Common.SessionSettings))
            serializer.Serialize(writer, settings)
        End Using
        WIC.Common.SessionSettings.Load(file)
        WIC.ServiceAgents.Instance.SetOnline(True)

        Dim key As String = Nothing, vector As String = Nothing
        WIC.Common.Utilities.GetParts(key, vector)
        Dim user As New WIC.Security.User()
        user.UserId = userId
        user.Password = New DRALENIA.BPDS.Security.CryptographicProvider().Encrypt(password, key, vector)
        Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(user)
        WIC.ServiceAgents.ServiceInstance.ResetSecurityCredentials()
        ' A security agent made by a login of another test class keeps that class's own client and address: it goes.
        WIC.ServiceAgents.Instance.ClearSecurityServiceAgent()
        ' The clients are made once a process; each one (the agents' and the local cache's) made for another test class's
        ' stand-in is pointed at this one.
        For Each make In GetType(WIC.ServiceAgents.ServiceInstance).GetMethods().Concat(GetType(WIC.LocalCache.ServiceInstance).GetMethods()).Where(
                Function(m) m.IsStatic AndAlso m.GetParameters().Length = 0 AndAlso GetType(System.Web.Services.Protocols.SoapHttpClientProtocol).IsAssignableFrom(m.ReturnType))
            Dim client = CType(make.Invoke(Nothing, Nothing), System.Web.Services.Protocols.SoapHttpClientProtocol)
            client.Url = Path.Combine(settings.WicServicesURL, Path.GetFileName(client.Url))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mProcess.HasExited Then mProcess.Kill()
        mProcess.WaitForExit(5000)
        Sql.Dispose()
        ' rm, not Directory.Delete: the stand-in's logger (035 Logger) leaves a file named "Logfiles\DRALENIA.BPDS",
        ' which MONO_IOMAP takes for a path.
        Process.Start("rm", "-rf """ & mFolder & """").WaitForExit()
    End Sub

End Class
