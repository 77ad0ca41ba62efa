' SqlServerStandIn: a plain stand-in of the SQL Server database server for this project's runs and tests.
' Program: reads the settings, listens on 127.0.0.1 and runs one TdsSession per client connection.

Module Program

    Public Port As Integer = 14330
    Public Login As String = "wic"
    Public Password As String = "wic"
    Public DefaultDatabase As String = "WIC"
    Public DataFolder As String
    Public DbFolder As String
    Public Trace As Boolean

    Private ReadOnly CreateLock As New Object
    Private ReadOnly LogLock As New Object

    ''' <summary>
    ''' Usage: mono SqlServerStandIn.exe [-port N] [-data DIR] [-db DIR] [-trace]
    ''' Settings come from SqlServerStandIn.exe.config; folders there are relative to the program's folder, folders
    ''' on the command line to the current folder. The first line printed names the port it listens on.
    ''' </summary>
    Public Function Main(ByVal args() As String) As Integer
        Dim s = System.Configuration.ConfigurationManager.AppSettings
        Dim home As String = AppDomain.CurrentDomain.BaseDirectory
        If s("Port") <> "" Then Port = CInt(s("Port"))
        If s("Login") IsNot Nothing Then Login = s("Login")
        If s("Password") IsNot Nothing Then Password = s("Password")
        If s("DefaultDatabase") <> "" Then DefaultDatabase = s("DefaultDatabase")
        DataFolder = If(s("DataFolder"), "data")
        DbFolder = If(s("DbFolder"), "../db")
        Trace = String.Equals(s("Trace"), "true", StringComparison.OrdinalIgnoreCase)

        Dim i As Integer = 0
        While i < args.Length
            Dim a As String = args(i).TrimStart("-"c, "/"c).ToLowerInvariant()
            Dim v As String = If(i + 1 < args.Length, args(i + 1), "")
            Select Case a
                Case "port", "p" : Port = CInt(v) : i += 1
                Case "data" : DataFolder = Path.GetFullPath(v) : i += 1
                Case "db" : DbFolder = Path.GetFullPath(v) : i += 1
                Case "trace" : Trace = True
                Case Else
                    Console.Error.WriteLine("usage: SqlServerStandIn.exe [-port N] [-data DIR] [-db DIR] [-trace]")
                    Return 2
            End Select
            i += 1
        End While
        DataFolder = Path.GetFullPath(Path.Combine(home, DataFolder))
        DbFolder = Path.GetFullPath(Path.Combine(home, DbFolder))
        Directory.CreateDirectory(DataFolder)
        SqlFunctions.Register()

        Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, Port)
        listener.Start()
        Port = CType(listener.LocalEndpoint, System.Net.IPEndPoint).Port   ' -port 0 takes a free port
        Console.WriteLine("SqlServerStandIn listening on 127.0.0.1," & Port & "; data in " & DataFolder & "; schema and procedures in " & DbFolder)
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New TdsSession(client)
            Dim t As New System.Threading.Thread(AddressOf session.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    ''' <summary>
    ''' Opens the SQLite file of a database, making it from schema.sql (in WAL mode, so that readers do not wait
    ''' for writers) when it is missing.
    ''' </summary>
    Public Function OpenDatabase(ByVal name As String) As SqliteConnection
        Dim file As String = Path.Combine(DataFolder, name & ".db")
        SyncLock CreateLock
            If Not System.IO.File.Exists(file) AndAlso System.IO.File.Exists(TemplateFile(name)) Then
                System.IO.File.Copy(TemplateFile(name), file)
                Log("made database " & file & " from " & TemplateFile(name))
            End If
            If Not System.IO.File.Exists(file) Then
                Try
                    Using conn As New SqliteConnection("Data Source=" & file & ";Version=3;")
                        conn.Open()
                        Exec(conn, "PRAGMA journal_mode=WAL")
                        Dim schema As String = Path.Combine(DbFolder, "schema.sql")
                        If System.IO.File.Exists(schema) Then
                            Dim eng As New Engine(conn, name)
                            eng.RunSchema(System.IO.File.ReadAllText(schema))
                            If System.IO.File.Exists(Path.Combine(DbFolder, "referencedata.sql")) Then eng.RunSchema(System.IO.File.ReadAllText(Path.Combine(DbFolder, "referencedata.sql")))
                        End If
                    End Using
                Catch
                    SqliteConnection.ClearAllPools()
                    For Each f In {file, file & "-wal", file & "-shm"}
                        System.IO.File.Delete(f)
                    Next
                    Throw
                End Try
                Log("made database " & file)
                ' Kept as the template of the next database of this name made from the same files (a rename, so
                ' that another stand-in never copies half a file).
                Dim part As String = TemplateFile(name) & "." & Guid.NewGuid().ToString("N")
                Directory.CreateDirectory(Path.GetDirectoryName(part))
                System.IO.File.Copy(file, part)
                Try
                    System.IO.File.Move(part, TemplateFile(name))
                Catch ex As IOException
                    System.IO.File.Delete(part)
                End Try
            End If
        End SyncLock
        Dim c As New SqliteConnection("Data Source=" & file & ";Version=3;")
        c.Open()
        Return c
    End Function

    Private mFilesHash As String

    ''' <summary>
    ''' Where a database made from schema.sql is kept for the next one of that name: the temp folder, under a hash of
    ''' the db folder's files and of this program, as both decide what the made file holds.
    ''' </summary>
    Private Function TemplateFile(ByVal name As String) As String
        If mFilesHash Is Nothing Then
            Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
                For Each f In Directory.GetFiles(DbFolder, "*", SearchOption.AllDirectories).OrderBy(Function(x) x, StringComparer.Ordinal).Concat({GetType(Program).Assembly.Location})
                    Dim bytes As Byte() = Encoding.UTF8.GetBytes(f).Concat(System.IO.File.ReadAllBytes(f)).ToArray()
                    sha.TransformBlock(bytes, 0, bytes.Length, Nothing, 0)
                Next
                sha.TransformFinalBlock(New Byte() {}, 0, 0)
                mFilesHash = BitConverter.ToString(sha.Hash).Replace("-", "")
            End Using
        End If
        Return Path.Combine(Path.GetTempPath(), "SqlServerStandIn", mFilesHash & "-" & name & ".db")
    End Function

    Public Sub Exec(ByVal conn As SqliteConnection, ByVal sql As String)
        Using cmd As New SqliteCommand(sql, conn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Log(ByVal text As String)
        SyncLock LogLock
            Console.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " " & text)
        End SyncLock
    End Sub

End Module
