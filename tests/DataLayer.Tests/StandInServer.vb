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
        mProcess = Process.Start(info)
        Dim firstLine As String = mProcess.StandardOutput.ReadLine()
        Port = Integer.Parse(System.Text.RegularExpressions.Regex.Match(firstLine, "127\.0\.0\.1,(\d+)").Groups(1).Value)
    End Sub

    ''' <summary>A data-layer helper as the managers make one: SQL Server login, audit user "TESTER".</summary>
    Public Function NewHelper() As DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper
        Return New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper("127.0.0.1," & Port, "tester", "WIC", "wic", "wic")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mProcess.HasExited Then mProcess.Kill()
        mProcess.WaitForExit(5000)
        If Directory.Exists(mDataFolder) Then Directory.Delete(mDataFolder, True)
    End Sub

End Class
