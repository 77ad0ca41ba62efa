' Holds the state of an application update run, such as its phase, failure details and restart
' command, and stores it as an XML file through XmlSerializer. Load reads the file at a path, or
' creates it from defaults if it is missing. It keeps that path so Save writes back to the same
' file. Save writes to a side file ending in ".new" and then replaces the original with it.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.IO


<Serializable()> Public Class UpdateTracking
    ''' <summary>
    ''' A new tracker starts in the Complete phase with the creation time, and a file created by
    ''' Load records those values.
    ''' </summary>
    Private mVersionLastUpdatedOn As DateTime = DateTime.Now
    Private mPhase As UpdatePhases = UpdatePhases.Complete
    Private mUpdateFailureEncoutered As Boolean = False
    Private mUpdateFailureReason As String
    Private mUpdateFailureCount As Integer
    Private mRestartAssemblyName As String
    Private mRestartCommandLine As String
    Private mLogProgress As Boolean
    ''' <summary>
    ''' Friend rather than Public, so XmlSerializer leaves the path out of the file; Load sets it
    ''' after deserializing, and Save depends on it.
    ''' </summary>
    Friend mFileName As String

    Private mApplicationName As String
    Private mDownloadDestination As String = ""
    Private mApplicationFolder As String
    Private mApplicationPID As Integer
    Private mAppliedPostUpdateCmd As PostUpdateCmds
    Private mRestartRequired As Boolean = False
    Private mApplicationAreaBeingUpdated As String
    Private mLocalManifestName As String

    ''' <summary>
    ''' XmlSerializer stores each public read-write property below as an element, so renaming one
    ''' makes older files load that value as its default.
    ''' </summary>
    Public Property LocalManifestName() As String
        Get
            Return mLocalManifestName
        End Get
        Set(ByVal value As String)
            mLocalManifestName = value
        End Set
    End Property

    Public Property ApplicationAreaBeingUpdated() As String
        Get
            Return mApplicationAreaBeingUpdated
        End Get
        Set(ByVal value As String)
            mApplicationAreaBeingUpdated = value
        End Set
    End Property

    Public Property RestartRequired() As Boolean
        Get
            Return mRestartRequired
        End Get
        Set(ByVal value As Boolean)
            mRestartRequired = value
        End Set
    End Property

    Public Property AppliedPostUpdateCmds() As PostUpdateCmds
        Get
            Return mAppliedPostUpdateCmd
        End Get
        Set(ByVal value As PostUpdateCmds)
            mAppliedPostUpdateCmd = value
        End Set
    End Property

    Public Property ApplicationPID() As Integer
        Get
            Return mApplicationPID
        End Get
        Set(ByVal Value As Integer)
            mApplicationPID = Value
        End Set
    End Property

    Public Property ApplicationFolder() As String
        Get
            Return mApplicationFolder
        End Get
        Set(ByVal Value As String)
            mApplicationFolder = Value
        End Set
    End Property

    Public Property DownloadDestination() As String
        Get
            Return mDownloadDestination
        End Get
        Set(ByVal Value As String)
            mDownloadDestination = Value
        End Set
    End Property

    Public Property LogProgress() As Boolean
        Get
            Return mLogProgress
        End Get
        Set(ByVal Value As Boolean)
            mLogProgress = Value
        End Set
    End Property

    Public Property VersionLastUpdatedOn() As DateTime
        Get
            Return mVersionLastUpdatedOn
        End Get
        Set(ByVal value As DateTime)
            mVersionLastUpdatedOn = value
        End Set
    End Property

    Public Property Phase() As UpdatePhases
        Get
            Return mPhase
        End Get
        Set(ByVal value As UpdatePhases)
            mPhase = value
        End Set
    End Property

    Public Property UpdateFailureEncoutered() As Boolean
        Get
            Return mUpdateFailureEncoutered
        End Get
        Set(ByVal value As Boolean)
            mUpdateFailureEncoutered = value
        End Set
    End Property

    Public Property UpdateFailureReason() As String
        Get
            Return mUpdateFailureReason
        End Get
        Set(ByVal value As String)
            mUpdateFailureReason = value
        End Set
    End Property

    Public Property UpdateFailureCount() As Integer
        Get
            Return mUpdateFailureCount
        End Get
        Set(ByVal value As Integer)
            mUpdateFailureCount = value
        End Set
    End Property

    Public Property RestartAssemblyName() As String
        Get
            Return mRestartAssemblyName
        End Get
        Set(ByVal value As String)
            mRestartAssemblyName = value
        End Set
    End Property

    Public Property RestartCommandLine() As String
        Get
            Return mRestartCommandLine
        End Get
        Set(ByVal value As String)
            mRestartCommandLine = value
        End Set
    End Property

    Public Property ApplicationName() As String
        Get
            Return mApplicationName
        End Get
        Set(ByVal value As String)
            mApplicationName = value
        End Set
    End Property

    ''' <summary>
    ''' Deserializing builds a new object, so mFileName is set on the loaded instance afterwards.
    ''' The Finally block clears the locals only after the return value is taken, so callers still
    ''' get the object.
    ''' </summary>
    Public Shared Function Load(ByVal FromFile As String) As UpdateTracking
        Dim mClientVersion As New UpdateTracking
        Dim SerializerInstance As XmlSerializer = New XmlSerializer(mClientVersion.GetType)

        Try
            ' A missing file is written from defaults at once, so the next Load finds it.
            If File.Exists(FromFile) Then
                'Get the XML document from the file by loading it and deserializing it into our object
                Dim mSR As New StreamReader(FromFile)
                Try
                    mClientVersion = SerializerInstance.Deserialize(mSR)
                Finally
                    mSR.Close()
                End Try
                mSR = Nothing
                mClientVersion.mFileName = FromFile
            Else
                mClientVersion.mFileName = FromFile
                mClientVersion.Save()
            End If
            Return mClientVersion

        Catch ex As Exception
            Throw ex
        Finally
            mClientVersion = Nothing
            SerializerInstance = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes the whole object to the ".new" file first, overwriting any leftover one, so the
    ''' original is deleted only after the new content is fully written.
    ''' </summary>
    Public Sub Save()
        Dim Serializer As New XmlSerializer(Me.GetType)

        Try
            'Backup current settings file
            Dim mSW As New StreamWriter(mFileName + ".new", False)
            Serializer.Serialize(mSW, Me)
            mSW.Close()
            mSW = Nothing

            ' With both files present the original is deleted and replaced by a copy of the new
            ' file; on a first save only the copy is made. The side file is removed either way.
            If File.Exists(mFileName) AndAlso File.Exists(mFileName + ".new") Then
                File.Delete(mFileName)
                File.Copy(mFileName + ".new", mFileName)
                File.Delete(mFileName + ".new")
            Else
                File.Copy(mFileName + ".new", mFileName)
                File.Delete(mFileName + ".new")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Serializer = Nothing
        End Try

    End Sub

End Class
