' Builds a fresh install folder holding the processor, its libraries, settings pointing at the
' fixture's port and, optionally, a LocalDB marker file. It then runs the processor under mono
' with a script and checks which tables appeared. Each test gets its own folder, so the marker's
' presence is decided per run.
Imports System.Diagnostics
Imports System.IO
Imports DRALENIA.BPDS.Security

''' <summary>
''' Runs SchemaUpdateProcessor.exe from a folder of its own (its SessionSettings.xml names the stand-in's database in
''' encrypted T1-T4, as the workstation's settings do) and looks at the database it changed.
''' </summary>
Public Class SchemaUpdateProcessorTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
    End Sub

    Private Function InstallFolder(withLocalDBMarker As Boolean) As String
        Dim bin As String = Path.GetDirectoryName(GetType(SchemaUpdateProcessorTests).Assembly.Location)
        ' A new GUID-named temp folder per call keeps runs from sharing files.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wic-install-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each name As String In {"SchemaUpdateProcessor.exe", "WIC.Common.dll", "DRALENIA.BPDS.dll", "DRALENIA.BPDS.Security.dll", "DRALENIA.BPDS.DataAccess.SQLServer.dll", "ICSharpCode.SharpZipLib.dll"}
            File.Copy(Path.Combine(bin, name), Path.Combine(folder, name))
        Next
        Dim key As String = Nothing, vector As String = Nothing
        Utilities.GetParts(key, vector)
        Dim crypto As New CryptographicProvider()
        Dim settings As New SessionSettings()
        settings.WicServicesURL = "http://localhost/Wic.Services/"
        settings.T1 = crypto.Encrypt("127.0.0.1," & mServer.Port, key, vector)
        settings.T2 = crypto.Encrypt("WIC", key, vector)
        settings.T3 = crypto.Encrypt("wic", key, vector)
        settings.T4 = crypto.Encrypt("wic", key, vector)
        Dim settingsFile As String = Path.Combine(folder, "SessionSettings.xml")
        File.WriteAllText(settingsFile, "")
        settings.Save(settingsFile)
        If withLocalDBMarker Then File.WriteAllText(Path.Combine(folder, "LocalDB"), "")
        Return folder
    End Function

    Private Shared Sub RunProcessor(folder As String, script As String)
        Dim scriptFile As String = Path.Combine(folder, "update.sql")
        File.WriteAllText(scriptFile, script)
        ' Both paths are quoted so they pass as single arguments even if they contain spaces.
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(folder, "SchemaUpdateProcessor.exe") & """ """ & scriptFile & """")
        info.UseShellExecute = False
        info.WorkingDirectory = folder
        Using run As Process = Process.Start(info)
            ' WaitForExit returns False after 60 seconds, failing the test instead of hanging. The
            ' outcome is judged by the tables, not the exit code.
            Assert.True(run.WaitForExit(60000))
        End Using
    End Sub

    Private Function TableExists(name As String) As Boolean
        Try
            ' Any SqlException, not only a missing table, is taken as absence.
            mServer.NewHelper().ExecuteDataSet("SELECT * FROM " & name)
            Return True
        Catch ex As SqlClient.SqlException
            Return False
        End Try
    End Function

    <Fact>
    Public Sub EachPieceOfTheScriptRunsAndAFailingPieceDoesNotStopTheRest()
        ' Three statements separated by semicolons, with the middle one malformed. Both SchemaA
        ' and SchemaB must exist afterwards.
        RunProcessor(InstallFolder(True), "CREATE TABLE SchemaA (x int);CREATE TABLE NoSuchType (y nosuchtype(;CREATE TABLE SchemaB (y int)")

        Assert.True(TableExists("SchemaA"))
        Assert.True(TableExists("SchemaB"))
    End Sub

    <Fact>
    Public Sub WithoutTheLocalDBMarkerNothingRuns()
        ' Without the LocalDB file, the script leaves no SchemaC table.
        RunProcessor(InstallFolder(False), "CREATE TABLE SchemaC (x int)")

        Assert.False(TableExists("SchemaC"))
    End Sub

End Class
