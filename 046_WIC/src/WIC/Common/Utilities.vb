Namespace WIC.Common

    ''' <summary>
    ''' Shared helpers of the WIC programs: the application mode of the running program, the key
    ''' parts of the encrypted settings, the local (MIMETO) database, paths, and small conversions.
    ''' </summary>
    Partial Public Class Utilities

#Region " Enums "

        ''' <summary>
        ''' The mode a program is started in. The loader passes it on the command line as "clinic",
        ''' "cas" or "state".
        ''' </summary>
        Public Enum ApplicationModeType
            Clinic
            CAS
            State
            LocalClinic = Clinic
            RemoteClinic = Clinic
            LOCALCACHE = Clinic
            None = Clinic
            LocalAgency = Clinic
            ScreeningOffice = State
            Normal = Clinic
            ClinicOnly = Clinic
            WIC = Clinic
            IntegratedReleaseXP = Clinic
            Office = CAS
            ClinicAndHOS = CAS
            WICReporting = CAS
            RegularReleaseXP = CAS
            WICOffice = State
            HOSOnly = State
            BDReporting = State
            NormalRelease = State
            Local = Clinic
            LocalClinicAutonomous = Clinic
            LocalClinicConnected = Clinic
            LocalMode = Clinic
            ClinicAdmin = Clinic
            ClinicFullAccess = Clinic
            ClinicViewOnly = Clinic
            DirectClinic = Clinic
            MainExecutable = Clinic
            ParticipantFolder = Clinic
            WINDOWS = Clinic
            WorkstationMode = Clinic
            App = Clinic
            Entry = Clinic
            Edit = Clinic
            AgencyAdminMode = CAS
            CAPPS = CAS
            CASELOAD_MODE = CAS
            Central = CAS
            CentralOffice = CAS
            HealthCareAgency = CAS
            LocalOffice = CAS
            OUTREACH_MODE = CAS
            amCentralPrintSite = CAS
            Maintenance = CAS
            HeadQuarter = State
            StateAdmin = State
            StateAgency = State
            StateOffice = State
            STATE_OFFICE_APPLICATION = State
            WICCentralOffice = State
            Management = State
            Infrastructure = State
            ViewParticipant = 10
            Query = 11
            ReadOnlyDemo = 12
            ReadOnlyOnline = 13
            Halo = 14
            Web = 15
            Mobile = 16
            ClientServer = 17
            ClientLocal = 18
            WarehouseApplication = 19
            TransferApplication = 20
            OnlineApplication = 21
            Online = 22
            Retail = 23
            WicOnLine = 24
            Demo = 25
            Training = 26
            Production = 27
            Appointment = 28
            ParticipantLookUp = 29
            CGSOnly = 30
            managercgs = 31
            CertWithReports = 32
            ReportsOnly = 33
            Add = 34
            AddFromAppointment = 35
            UserCreation = 36
            PhoneCall = 37
            PartControl = 38
            EBTTerminal = 39
            Field = 40
            Food = 41
            FoodInstruments = 42
            Nutrition = 43
            Remote = 44
            Mpp = 45
            AslCase = 46
            ServiceDeliveryMode = 47
            VendorAdminMode = 48
            SC = State
            Disaster = Clinic
            ReadOnlyClinic = 49
            ReadOnlyParticipantFolder = 50
            CertGuidedService = Clinic
            MiscellaneousService = CAS
            VendorApp = State
            SRO = State
            V1 = Clinic
            V2 = CAS
            MigrantElearning = State
            WebLink = CAS
            InfantCard = State
            OnLineMode = Online
            [ReadOnly] = ReadOnlyParticipantFolder
            MidCertification = 51
            Reassessment = 52
            MIMETOClinic = 53
            InventRec = 54
            Unlaunchable = 55
            Offline = 56
            OffSiteStandAlone = 57
            HouseholdProxyAtLocalAgency = 58
            Participant = Clinic
            Caseload = Clinic
            BPDSL2 = 59
            SPIRIT = 60
            RightToLeft = 61
            Server = 62
            Desktop = 63
            Version80 = 64
            Version85 = 65
            ELECTRONIC_FILE_ROOM = 66
            ClinicSite = 67
            Planner = 68
            OutreachScreening = 69
            MIMETO = 70
            PartialMIMETO = 71
            ENV = 72
            CallCenter = 73
            Batch = 74
        End Enum

        Public Enum LocalDBConnectionStatus
            Success
            ''' <summary>No local database server is set in the session settings (T1 empty).</summary>
            NoServerName
            ConnectionFailed
        End Enum

#End Region

#Region " Declarations "

        ''' <summary>
        ''' The TripleDES key (24 bytes) and initialisation vector (8 bytes), Base64, that this
        ''' installation's settings (T1-T4) and passwords are encrypted with.
        ''' </summary>
        Private Const KeyPart As String = "Gfqp6PoKpmX1KYfFD8DE9GxNWIZvyMtJ"
        Private Const VectorPart As String = "Fnphdzw7BbE="

        Private Shared mApplicationMode As ApplicationModeType = ApplicationModeType.Clinic
        Private Shared mIsReadOnlyMode As Boolean = False

#End Region

#Region " Application mode "

        Public Shared Property ApplicationMode() As ApplicationModeType
            Get
                Return mApplicationMode
            End Get
            Set(ByVal value As ApplicationModeType)
                mApplicationMode = value
            End Set
        End Property

        ''' <summary>
        ''' The mode as the command line names it, so a program started by this one gets the same
        ''' mode through SetApplicationMode.
        ''' </summary>
        Public Shared ReadOnly Property ApplicationModeString() As String
            Get
                ' The enum gives these values other names too; ToString could give any of them.
                Select Case mApplicationMode
                    Case ApplicationModeType.Clinic : Return "Clinic"
                    Case ApplicationModeType.CAS : Return "CAS"
                    Case ApplicationModeType.State : Return "State"
                End Select
                Return mApplicationMode.ToString()
            End Get
        End Property

        Public Shared ReadOnly Property ApplicationModeIsClinic() As Boolean
            Get
                Return mApplicationMode = ApplicationModeType.Clinic
            End Get
        End Property

        ''' <summary>
        ''' Set when the selected clinic is checked out elsewhere: the program shows its data but
        ''' does not change it.
        ''' </summary>
        Public Shared Property IsReadOnlyMode() As Boolean
            Get
                Return mIsReadOnlyMode
            End Get
            Set(ByVal value As Boolean)
                mIsReadOnlyMode = value
            End Set
        End Property

        ''' <summary>
        ''' Takes the first command-line argument that names a mode (any case, e.g. "clinic" or
        ''' "CAS"). With no such argument the mode stays as it was (Clinic at start).
        ''' </summary>
        Public Shared Sub SetApplicationMode(ByVal args() As String)
            If args Is Nothing Then Exit Sub
            For Each arg As String In args
                If arg Is Nothing Then Continue For
                For Each name As String In [Enum].GetNames(GetType(ApplicationModeType))
                    If String.Compare(arg.Trim(), name, StringComparison.OrdinalIgnoreCase) = 0 Then
                        mApplicationMode = CType([Enum].Parse(GetType(ApplicationModeType), name), ApplicationModeType)
                        Exit Sub
                    End If
                Next
            Next
        End Sub

#End Region

#Region " Keys, session and local database "

        ''' <summary>
        ''' Hands out the key (Part1) and the initialisation vector (Part2) for
        ''' DRALENIA.BPDS.Security.CryptographicProvider.Encrypt and Decrypt.
        ''' </summary>
        Public Shared Sub GetParts(ByRef Part1 As String, ByRef Part2 As String)
            Part1 = KeyPart
            Part2 = VectorPart
        End Sub

        ''' <summary>
        ''' Opens the local (MIMETO) database named by T1-T4 of the session settings. LocalDB is set
        ''' only on Success.
        ''' </summary>
        Public Shared Function GetConnectionToLocalDB(ByRef LocalDB As DRALENIA.BPDS.DataAccess.DBHelper) As LocalDBConnectionStatus
            Dim settings As SessionSettings = SessionSettings.Load(True)

            If settings.T1 Is Nothing OrElse settings.T1.Trim().Length = 0 Then
                Return LocalDBConnectionStatus.NoServerName
            End If

            Try
                Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider
                Dim key As String = String.Empty
                Dim vector As String = String.Empty
                GetParts(key, vector)
                ' The helper opens its connection when it is made.
                LocalDB = New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper(crypto.Decrypt(settings.T1, key, vector), _
                                                                                 GetModifyUserID(), _
                                                                                 crypto.Decrypt(settings.T2, key, vector), _
                                                                                 crypto.Decrypt(settings.T3, key, vector), _
                                                                                 crypto.Decrypt(settings.T4, key, vector))
                Return LocalDBConnectionStatus.Success
            Catch ex As Exception
                LocalDB = Nothing
                Return LocalDBConnectionStatus.ConnectionFailed
            End Try
        End Function

        ''' <summary>
        ''' Ends the signed-on session: the thread's staff member is replaced by an anonymous principal,
        ''' read-only mode is cleared, and the session manager is started with "logoff", which closes
        ''' the programs of the session (every program of this folder).
        ''' </summary>
        Public Shared Sub Logout()
            Dim anonymous As New System.Security.Principal.GenericPrincipal(New System.Security.Principal.GenericIdentity(String.Empty), New String() {})
            System.Threading.Thread.CurrentPrincipal = anonymous
            mIsReadOnlyMode = False
            Process.Start(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, SessionSettings.Load().SessionManager), "logoff")
        End Sub

        ''' <summary>The user recorded in ModifyUserID columns: the signed-on staff member.</summary>
        Public Shared Function GetModifyUserID() As String
            Return System.Threading.Thread.CurrentPrincipal.Identity.Name
        End Function

        ''' <summary>The machine id that the key-generating procedures (GetNext...Id) are given.</summary>
        Public Shared Function GetMachineId() As String
            Return System.Environment.MachineName
        End Function

        ''' <summary>
        ''' Key generator for a table whose key comes from a GetNext...ID procedure, e.g.
        ''' ("GetNextInterviewTextID", "InterviewTextID"): the procedure gets the machine id and
        ''' returns the new key in its output parameter named like the key column.
        ''' </summary>
        Public Shared Function CreateValueGenerator(ByVal StoredProcedureName As String, ByVal PrimaryKeyName As String) As DRALENIA.BPDS.ValueGenerator
            Dim generator As New DRALENIA.BPDS.ValueGenerator
            generator.By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
            generator.Function = StoredProcedureName
            generator.Parameters.Add("MachineId", GetMachineId())
            generator.Parameters.Add(PrimaryKeyName, "")
            generator.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            generator.OutputPropertyName = PrimaryKeyName
            Return generator
        End Function

#End Region

#Region " Paths and files "

        ''' <summary>The folder of the running program, without a trailing separator.</summary>
        Public Shared Function GetExecutingDirectory() As String
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar)
        End Function

        ''' <summary>
        ''' The folder of the settings files (SessionSettings.xml): the appSettings value
        ''' "SettingsPath" when the program's config sets one, else the program's folder.
        ''' </summary>
        Public Shared ReadOnly Property SettingsPath() As String
            Get
                Dim configured As String = System.Configuration.ConfigurationManager.AppSettings("SettingsPath")
                If Not String.IsNullOrEmpty(configured) Then Return configured
                Return GetExecutingDirectory()
            End Get
        End Property

        ''' <summary>A new file name in the temporary folder with the given extension (e.g. ".docx").</summary>
        Public Shared Function GetTemporaryFileName(ByVal Extension As String) As String
            Return System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & Extension)
        End Function

        ''' <summary>
        ''' Copies a mail-merge template to a temporary .docx file and returns its name. A .doc
        ''' template is saved as .docx by Word. When the copy fails and the caller names the form
        ''' field (FieldLabel, FieldTag), the failure comes back as a broken rule on that field.
        ''' </summary>
        Public Shared Function CreateTemporaryDOCXFile(ByVal TemplatePath As String, ByVal FieldLabel As String, ByVal FieldTag As String) As String
            Dim TempFile As String = GetTemporaryFileName(".docx")
            Try
                If String.Compare(System.IO.Path.GetExtension(TemplatePath), ".doc", StringComparison.OrdinalIgnoreCase) = 0 Then
                    Dim wordApp As Object = CreateObject("Word.Application")
                    Try
                        Dim document As Object = wordApp.Documents.Open(TemplatePath, False, True)
                        ' 12 = wdFormatXMLDocument
                        document.SaveAs(TempFile, 12)
                        document.Close(False)
                    Finally
                        wordApp.Quit(False)
                    End Try
                Else
                    System.IO.File.Copy(TemplatePath, TempFile, True)
                End If
            Catch ex As Exception
                If String.IsNullOrEmpty(FieldLabel) Then Throw
                Dim rules As New DRALENIA.BPDS.Rules
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, FieldLabel & ": " & ex.Message, String.Empty, FieldTag)
                Throw New DRALENIA.BPDS.BusinessObjectException(rules)
            End Try
            Return TempFile
        End Function

#End Region

#Region " Conversions "

        ''' <summary>The year and month of a date as CCYYMM, e.g. 15 Mar 2024 gives "202403".</summary>
        Public Shared Function GetYearMonth(ByVal value As Date) As String
            Return value.ToString("yyyyMM", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The trimmed, non-empty entries of values, in order; an empty input gives an empty list.
        ''' </summary>
        Public Shared Function BuildStringList(ByVal values() As String) As List(Of String)
            Dim result As New List(Of String)
            If values Is Nothing Then Return result
            For Each value As String In values
                If value IsNot Nothing AndAlso value.Trim().Length > 0 Then result.Add(value.Trim())
            Next
            Return result
        End Function

        ''' <summary>
        ''' Text with its line breaks as single line feeds (CR LF and CR become LF) and without
        ''' leading or trailing white space. Nothing gives "".
        ''' </summary>
        Public Shared Function CleanString(ByVal value As String) As String
            If value Is Nothing Then Return String.Empty
            Return value.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Trim()
        End Function

#End Region

#Region " Process "

        Public Shared ReadOnly Property Use32BitCall() As Boolean
            Get
                Return IntPtr.Size = 4
            End Get
        End Property

        Public Shared ReadOnly Property Use64BitCall() As Boolean
            Get
                Return IntPtr.Size = 8
            End Get
        End Property

#End Region

#Region " Exceptions "

        ''' <summary>Throws ex again with its original stack trace.</summary>
        Public Shared Sub Rethrow(ByVal ex As Exception)
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex).Throw()
        End Sub

        ''' <summary>
        ''' Tells the user why a program could not start: the broken rules of a
        ''' BusinessObjectException, else the exception's message. The error is also logged.
        ''' </summary>
        Public Shared Sub HandleStartupException(ByVal ex As Exception, ByVal Caption As String)
            Dim message As String = ex.Message

            If TypeOf ex Is DRALENIA.BPDS.BusinessObjectException Then
                Dim brokenRules As DRALENIA.BPDS.Rules = DirectCast(ex, DRALENIA.BPDS.BusinessObjectException).BrokenRules
                If brokenRules IsNot Nothing AndAlso brokenRules.Count > 0 Then
                    Dim text As New System.Text.StringBuilder
                    For i As Integer = 0 To brokenRules.Count - 1
                        If i > 0 Then text.Append(vbNewLine)
                        text.Append(brokenRules(i).Message)
                    Next
                    message = text.ToString()
                End If
            End If

            Try
                Logger.Error(Caption & ": " & ex.ToString())
            Catch logEx As Exception
                ' The message is shown even when the log cannot be written.
            End Try

            MsgBox(message, MsgBoxStyle.Critical, Caption)
        End Sub

#End Region

    End Class
End Namespace
