Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Xml

Namespace Global.DRALENIA.BPDS.Updater

    ''' <summary>
    ''' Raised when every artifact of a detected update has been downloaded.
    ''' </summary>
    Public Class UpdateCompleteEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Raised after each artifact (assembly or file) of an update is downloaded.
    ''' </summary>
    Public Class ArtifactDownloadedEventArgs
        Inherits EventArgs

        Private ReadOnly mArtifactName As String

        Public Sub New(ByVal artifactName As String)
            mArtifactName = artifactName
        End Sub

        Public ReadOnly Property ArtifactName() As String
            Get
                Return mArtifactName
            End Get
        End Property
    End Class

    ''' <summary>
    ''' When the updater checks by itself: AutoStart starts a check after InitialPollInterval minutes
    ''' and repeats it every PollInterval minutes.
    ''' </summary>
    Public Class UpdatePoller
        Public Property AutoStart() As Boolean
        Public Property InitialPollInterval() As Integer
        Public Property PollInterval() As Integer
    End Class

    ''' <summary>
    ''' Software updater of the WIC programs. The server manifest at UpdateUrl lists, per application
    ''' area, the assemblies (name and version) and files an installation should have:
    ''' ServerManifest/Applications/Application(Name)/Assemblies/*(Name, Version) and .../Files/*(Name).
    ''' An assembly whose local version differs, or an artifact missing locally, is an update; the
    ''' updates are downloaded from DownloadSource (by default the folder of UpdateUrl) into the
    ''' program folder, and the progress is kept in UpdateTracking.xml beside the programs.
    ''' </summary>
    Public Class Updater
        Inherits Component
        Implements ISupportInitialize

        Private Const TRACKING_FILE As String = "UpdateTracking.xml"

        Public Event OnUpdateDetected(ByVal sender As Object, ByVal e As EventArgs)
        Public Event OnArtifactDownloaded(ByVal sender As Object, ByVal e As ArtifactDownloadedEventArgs)
        Public Event OnUpdateComplete(ByVal sender As Object, ByVal e As UpdateCompleteEventArgs)

        Private mTracking As WIC.Windows.Common.UpdateTracking
        Private ReadOnly mPoller As New UpdatePoller
        Private WithEvents mPollTimer As System.Windows.Forms.Timer

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyClass.New()
            If Not (container Is Nothing) Then
                container.Add(Me)
            End If
        End Sub

#Region " Properties "

        Public Property ApplicationArea() As String
        Public Property ApplicationFolder() As String
        Public Property ApplicationName() As String
        Public Property AssemblyUpdates() As List(Of String)
        Public Property FileUpdates() As List(Of String)
        Public Property DownloadSource() As String
        Public Property Password() As String
        Public Property UserId() As String
        Public Property UpdateUrl() As String
        Public Property RestartAssemblyName() As String
        Public Property RestartCommandLine() As String
        Public Property ServerManifest() As XmlDocument

        Public ReadOnly Property Poller() As UpdatePoller
            Get
                Return mPoller
            End Get
        End Property

        ''' <summary>
        ''' The update progress of this installation, read from UpdateTracking.xml when first needed.
        ''' </summary>
        Public Property Tracking() As WIC.Windows.Common.UpdateTracking
            Get
                If mTracking Is Nothing Then
                    mTracking = WIC.Windows.Common.UpdateTracking.Load(Path.Combine(ProgramFolder, TRACKING_FILE))
                End If
                Return mTracking
            End Get
            Set(ByVal value As WIC.Windows.Common.UpdateTracking)
                mTracking = value
            End Set
        End Property

        Private ReadOnly Property ProgramFolder() As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory
            End Get
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Reads the server manifest and lists what differs from this installation. True (and
        ''' OnUpdateDetected) when there is something to download; False when there is nothing or the
        ''' manifest can't be had (the failure is kept in Tracking).
        ''' </summary>
        Public Function CheckForUpdates() As Boolean
            AssemblyUpdates = New List(Of String)
            FileUpdates = New List(Of String)

            Try
                ServerManifest = New XmlDocument()
                Using client As WebClient = CreateClient()
                    ServerManifest.LoadXml(client.DownloadString(UpdateUrl))
                End Using
            Catch ex As Exception
                Tracking.UpdateFailureEncoutered = True
                Tracking.UpdateFailureReason = ex.Message
                Tracking.UpdateFailureCount += 1
                Tracking.Save()
                Return False
            End Try

            Dim applications As XmlElement = ServerManifest.Item("ServerManifest").Item("Applications")
            For Each applicationNode As XmlNode In applications.ChildNodes
                If Not IsArea(applicationNode) Then Continue For
                If applicationNode.Item("Assemblies") IsNot Nothing Then
                    For Each assemblyNode As XmlNode In applicationNode.Item("Assemblies").ChildNodes
                        If assemblyNode.Item("Name") Is Nothing Then Continue For
                        Dim name As String = assemblyNode.Item("Name").InnerText
                        Dim version As String = If(assemblyNode.Item("Version") Is Nothing, String.Empty, assemblyNode.Item("Version").InnerText)
                        If LocalVersion(name) <> version AndAlso Not AssemblyUpdates.Contains(name) Then
                            AssemblyUpdates.Add(name)
                        End If
                    Next
                End If
                If applicationNode.Item("Files") IsNot Nothing Then
                    For Each fileNode As XmlNode In applicationNode.Item("Files").ChildNodes
                        If fileNode.Item("Name") Is Nothing Then Continue For
                        Dim name As String = fileNode.Item("Name").InnerText
                        If Not File.Exists(Path.Combine(ProgramFolder, name)) AndAlso Not FileUpdates.Contains(name) Then
                            FileUpdates.Add(name)
                        End If
                    Next
                End If
            Next

            If AssemblyUpdates.Count + FileUpdates.Count = 0 Then Return False

            Tracking.ApplicationName = ApplicationName
            Tracking.ApplicationFolder = ApplicationFolder
            Tracking.ApplicationAreaBeingUpdated = ApplicationArea
            Tracking.RestartAssemblyName = RestartAssemblyName
            Tracking.RestartCommandLine = RestartCommandLine
            Tracking.Phase = WIC.Windows.Common.UpdatePhases.InProgress
            Tracking.Save()

            RaiseEvent OnUpdateDetected(Me, EventArgs.Empty)
            Return True
        End Function

        ''' <summary>
        ''' Downloads every listed update into the program folder (OnArtifactDownloaded for each),
        ''' marks the installation as needing a restart and raises OnUpdateComplete.
        ''' </summary>
        Public Sub DownloadUpdate()
            Tracking.Phase = WIC.Windows.Common.UpdatePhases.Downloading
            Tracking.Save()

            Dim source As String = DownloadSource
            If String.IsNullOrEmpty(source) Then
                source = UpdateUrl.Substring(0, UpdateUrl.LastIndexOf("/"c) + 1)
            ElseIf Not source.EndsWith("/") Then
                source &= "/"
            End If

            Using client As WebClient = CreateClient()
                For Each name As String In AssemblyUpdates.Concat(FileUpdates)
                    client.DownloadFile(source & name, Path.Combine(ProgramFolder, name))
                    RaiseEvent OnArtifactDownloaded(Me, New ArtifactDownloadedEventArgs(name))
                Next
            End Using

            Tracking.RestartRequired = True
            Tracking.VersionLastUpdatedOn = DateTime.Now
            Tracking.UpdateFailureEncoutered = False
            Tracking.Phase = WIC.Windows.Common.UpdatePhases.Completed
            Tracking.Save()

            RaiseEvent OnUpdateComplete(Me, New UpdateCompleteEventArgs)
        End Sub

        ''' <summary>
        ''' Starts RestartAssemblyName with RestartCommandLine; the caller then ends its own program.
        ''' </summary>
        Public Sub RestartApp()
            Tracking.RestartRequired = False
            Tracking.Phase = WIC.Windows.Common.UpdatePhases.ReStarting
            Tracking.Save()
            Process.Start(RestartAssemblyName, If(RestartCommandLine, String.Empty).Trim())
        End Sub

        Private Function CreateClient() As WebClient
            Dim client As New WebClient()
            If Not String.IsNullOrEmpty(UserId) Then
                client.Credentials = New NetworkCredential(UserId, Password)
            End If
            Return client
        End Function

        Private Function IsArea(ByVal applicationNode As XmlNode) As Boolean
            If String.IsNullOrEmpty(ApplicationArea) Then Return True
            Dim name As String = Nothing
            If applicationNode.Attributes IsNot Nothing AndAlso applicationNode.Attributes("Name") IsNot Nothing Then
                name = applicationNode.Attributes("Name").Value
            ElseIf applicationNode.Item("Name") IsNot Nothing Then
                name = applicationNode.Item("Name").InnerText
            End If
            Return String.Equals(name, ApplicationArea, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' Version of the program folder's copy of an assembly; empty when it is missing or is not an
        ''' assembly.
        ''' </summary>
        Private Function LocalVersion(ByVal name As String) As String
            Dim fullName As String = Path.Combine(ProgramFolder, name)
            If Not File.Exists(fullName) Then Return String.Empty
            Try
                Return Reflection.AssemblyName.GetAssemblyName(fullName).Version.ToString()
            Catch ex As BadImageFormatException
                Return String.Empty
            End Try
        End Function

#End Region

#Region " ISupportInitialize "

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mPoller.AutoStart AndAlso Not DesignMode Then
                mPollTimer = New System.Windows.Forms.Timer
                mPollTimer.Interval = Math.Max(1, mPoller.InitialPollInterval) * 60000
                mPollTimer.Start()
            End If
        End Sub

        Private Sub mPollTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mPollTimer.Tick
            mPollTimer.Interval = Math.Max(1, mPoller.PollInterval) * 60000
            If CheckForUpdates() Then
                mPollTimer.Stop()
            End If
        End Sub

#End Region

    End Class

End Namespace
