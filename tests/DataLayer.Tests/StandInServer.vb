Imports System.Diagnostics
Imports System.IO

''' <summary>
''' Starts the SQL Server stand-in (bin/SqlServerStandIn.exe) on a free port with a fresh database folder,
''' for the tests of one class, and stops it afterwards.
''' </summary>
Public Class StandInServer
    Implements IDisposable

    Private ReadOnly mProcess As Process
    Private ReadOnly mDataFolder As String
    Public ReadOnly Port As Integer

    Public Sub New()
        Dim binFolder As String = Path.GetDirectoryName(GetType(StandInServer).Assembly.Location)
        mDataFolder = Path.Combine(Path.GetTempPath(), "wic-standin-" & Guid.NewGuid().ToString("N"))
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(binFolder, "SqlServerStandIn.exe") & """ -port 0 -data """ & mDataFolder & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        mProcess = Process.Start(info)
        Dim firstLine As String = mProcess.StandardOutput.ReadLine()
        Port = Integer.Parse(System.Text.RegularExpressions.Regex.Match(firstLine, "127\.0\.0\.1,(\d+)").Groups(1).Value)
        ' The server logs every failed statement: its output is read to the end, so that a full pipe never stops it.
        For Each output In {mProcess.StandardOutput, mProcess.StandardError}
            Dim reader As StreamReader = output
            Dim pump As New Threading.Thread(Sub() reader.ReadToEnd())
            pump.IsBackground = True
            pump.Start()
        Next
        ' The first connection makes the database from db/schema.sql; it is waited for here, not inside a test.
        Using warmUp As New System.Data.SqlClient.SqlConnection("Data Source=127.0.0.1," & Port & ";Initial Catalog=WIC;User ID=wic;Password=wic;Connect Timeout=180")
            warmUp.Open()
        End Using
    End Sub

    ''' <summary>A data-layer helper as the managers make one: SQL Server login, audit user "TESTER".</summary>
    Public Function NewHelper() As DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper
        Return New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper("127.0.0.1," & Port, "tester", "WIC", "wic", "wic")
    End Function

    ''' <summary>
    ''' Makes the stand-in's database the workstation's local database, as SessionSettings.xml names it (T1-T4 encrypted
    ''' with the program's key parts, offline), so the managers and business rules open it themselves.
    ''' </summary>
    Public Sub UseAsLocalDatabase()
        Dim key As String = Nothing, vector As String = Nothing
        WIC.Common.Utilities.GetParts(key, vector)
        Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider()
        Dim settings As New WIC.Common.SessionSettings()
        settings.IsOnLine = False
        settings.WicServicesURL = "http://localhost/Wic.Services/"
        settings.LocalDataPath = Path.GetTempPath()
        settings.SecurityCredentials = "sctBasic"
        settings.T1 = crypto.Encrypt("127.0.0.1," & Port, key, vector)
        settings.T2 = crypto.Encrypt("WIC", key, vector)
        settings.T3 = crypto.Encrypt("wic", key, vector)
        settings.T4 = crypto.Encrypt("wic", key, vector)
        Dim file As String = Path.Combine(mDataFolder, "SessionSettings.xml")
        Using writer As New StreamWriter(file)
            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WIC.Common.SessionSettings))
            serializer.Serialize(writer, settings)
        End Using
        WIC.Common.SessionSettings.Load(file)
        ' The agents a test class before made online work offline, as a clinic picked offline sets them.
        WIC.ServiceAgents.Instance.SetOnline(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mProcess.HasExited Then mProcess.Kill()
        mProcess.WaitForExit(5000)
        ' The pooled connections to the stopped server are dead; a later class's server may get the same port from the
        ' system and must not be handed one of them.
        System.Data.SqlClient.SqlConnection.ClearAllPools()
        If Directory.Exists(mDataFolder) Then Directory.Delete(mDataFolder, True)
    End Sub

End Class
