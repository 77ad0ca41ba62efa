' WicServicesStandIn: a plain stand-in of the central web services server (<WicServicesURL>/<Service>.asmx) for this
' project's runs and tests. Program: reads the settings, writes the server's own session settings (the central
' database on the SQL Server stand-in, as the managers read it) and answers the SOAP clients (SoapServer).

Namespace Global.WicServicesStandIn

    Module Program

        Public Trace As Boolean

        Private Const ServerDomain As String = "WicServicesStandIn"

        ''' <summary>
        ''' Usage: mono WicServicesStandIn.exe [-port N] [-sqlport N] [-trace]
        ''' Settings come from WicServicesStandIn.exe.config. The first line printed names the port it listens on.
        ''' mono WicServicesStandIn.exe -operations lists every operation of the clients and what serves it.
        ''' </summary>
        Public Function Main(ByVal args() As String) As Integer
            If AppDomain.CurrentDomain.FriendlyName <> ServerDomain Then Return RunInServerDomain(args)
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf FromProgramFolder
            Return Serve(args)
        End Function

        ''' <summary>
        ''' Runs Main again in an application domain whose folder is WicServices below the working folder: the server's
        ''' own folder as the code reads it (WIC.Common.Utilities.GetExecutingDirectory: SessionSettings.xml, DBVersion,
        ''' LocalData). The assemblies still come from the program's folder.
        ''' </summary>
        Private Function RunInServerDomain(ByVal args() As String) As Integer
            Dim folder As String = Path.GetFullPath("WicServices")
            Directory.CreateDirectory(folder)
            Dim setup As New AppDomainSetup() With {.ApplicationBase = folder, .ConfigurationFile = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}
            Dim domain As AppDomain = AppDomain.CreateDomain(ServerDomain, Nothing, setup)
            domain.SetData("bin", AppDomain.CurrentDomain.BaseDirectory)
            Return domain.ExecuteAssembly(Reflection.Assembly.GetExecutingAssembly().Location, args)
        End Function

        Private Function FromProgramFolder(ByVal sender As Object, ByVal e As ResolveEventArgs) As Reflection.Assembly
            Dim file As String = Path.Combine(CStr(AppDomain.CurrentDomain.GetData("bin")), New Reflection.AssemblyName(e.Name).Name & ".dll")
            Return If(System.IO.File.Exists(file), Reflection.Assembly.LoadFrom(file), Nothing)
        End Function

        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Private Function Serve(ByVal args() As String) As Integer
            Dim s = System.Configuration.ConfigurationManager.AppSettings
            Dim port As Integer = CInt(If(s("Port"), "14380"))
            Dim sqlServer As String = If(s("SqlServer"), "127.0.0.1,14330")
            Trace = String.Equals(s("Trace"), "true", StringComparison.OrdinalIgnoreCase)
            Dim i As Integer = 0
            While i < args.Length
                Dim a As String = args(i).TrimStart("-"c, "/"c).ToLowerInvariant()
                Dim v As String = If(i + 1 < args.Length, args(i + 1), "")
                Select Case a
                    Case "port" : port = CInt(v) : i += 1
                    Case "sqlport" : sqlServer = sqlServer.Split(","c)(0) & "," & v : i += 1
                    Case "trace" : Trace = True
                    Case "operations"
                        For Each line As String In Dispatcher.ServedOperations()
                            Console.WriteLine(line)
                        Next
                        Return 0
                    Case Else
                        Console.Error.WriteLine("usage: WicServicesStandIn.exe [-port N] [-sqlport N] [-trace] | -operations")
                        Return 2
                End Select
                i += 1
            End While

            Dim server As New SoapServer(port)
            WriteSessionSettings(sqlServer, s("Database"), s("Login"), s("Password"), server.Url)
            Console.WriteLine("WicServicesStandIn listening on " & server.Url & "; central database " & s("Database") & " on " & sqlServer)
            Console.Out.Flush()
            MonthEndRunner.Start()
            server.Run()
            Return 0
        End Function

        ''' <summary>
        ''' The server's SessionSettings.xml in its folder: the central database as T1-T4 and its mail host and sender as S1-S2 (encrypted as the programs
        ''' decrypt them), offline (the managers' own agents call the managers here, not the web services).
        ''' </summary>
        Private Sub WriteSessionSettings(ByVal sqlServer As String, ByVal database As String, ByVal login As String, ByVal password As String, ByVal url As String)
            Dim folder As String = WIC.Common.Utilities.GetExecutingDirectory()
            Dim key As String = Nothing, vector As String = Nothing
            WIC.Common.Utilities.GetParts(key, vector)
            Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider()
            Dim settings As New WIC.Common.SessionSettings()
            settings.IsOnLine = False
            settings.EnableUpdates = False
            settings.SecurityCredentials = "sctBasic"
            settings.LocalDataPath = Path.Combine(folder, "LocalData")
            settings.WicServicesURL = url
            settings.T1 = crypto.Encrypt(sqlServer, key, vector)
            settings.T2 = crypto.Encrypt(database, key, vector)
            settings.T3 = crypto.Encrypt(login, key, vector)
            settings.T4 = crypto.Encrypt(password, key, vector)
            settings.S1 = crypto.Encrypt(System.Configuration.ConfigurationManager.AppSettings("MailServer"), key, vector)
            settings.S2 = crypto.Encrypt(System.Configuration.ConfigurationManager.AppSettings("SystemEmail"), key, vector)
            Using writer As New StreamWriter(Path.Combine(folder, "SessionSettings.xml"))
                Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WIC.Common.SessionSettings))
                serializer.Serialize(writer, settings)
            End Using
            WIC.Common.SessionSettings.Load(True)
        End Sub

        Private ReadOnly LogLock As New Object

        Public Sub Log(ByVal text As String)
            SyncLock LogLock
                Console.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " " & text)
                Console.Out.Flush()
            End SyncLock
        End Sub

    End Module

End Namespace
