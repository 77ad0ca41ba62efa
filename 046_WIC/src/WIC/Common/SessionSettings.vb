' Keeps a workstation's session configuration: online flag, data path, service and update URLs,
' proxy, installation type and sync timestamps. The values are stored as XML through
' XmlSerializer. Load reads SessionSettings.xml under Utilities.SettingsPath, or a given path,
' keeps the raw text in the shared mSettings and returns a new instance. Later Load calls
' deserialize that cached text until ForceReload is passed or a Save clears it. The shared
' mFileName holds the path last loaded or saved, and the parameterless Save writes back to it, so
' a Load or a Save(filename) must come first. Reload refreshes one instance's fields from
' individual elements of the file, but only when the file has changed since the instance was last
' loaded.
Imports System.Xml.Serialization
Imports WIC.Common
Imports System.IO
Imports System.Xml

Namespace WIC.Common
Public Class SessionSettings

    ''' <summary>
    ''' SetIsOnLine, GetIsOnLine and IsOnLine all use mIsOnLine. XmlSerializer writes only public
    ''' properties that have both a getter and a setter, so of the three only IsOnLine appears in
    ''' the file.
    ''' </summary>
    Public WriteOnly Property SetIsOnLine() As Boolean
        Set(ByVal value As Boolean)
            mIsOnLine = value
        End Set
    End Property

    Public ReadOnly Property GetIsOnLine() As Boolean
        Get
            Return mIsOnLine
        End Get
    End Property

    ''' <summary>
    ''' Raw XML text of the last file read by either Load overload, shared by all instances. While
    ''' it is empty, the next Load() goes to disk; Save clears it after replacing the file.
    ''' </summary>
    Private Shared mSettings As String = ""

    ''' <summary>
    ''' Shared path used by the parameterless Save and by Reload. It is set by Load(filename), by
    ''' Load when it reads from disk, and by Save(filename).
    ''' </summary>
    Private Shared mFileName As String
    Private mIsOnLine As Boolean
    Private mLocalDataPath As String
    Private mT1 As String
    Private mT2 As String
    Private mT3 As String
    Private mT4 As String
    Private mU1 As String
    Private mU2 As String
    Private mU3 As String
    Private mDbHelper As String
    Private mSessionManager As String
    Private mWicServicesURL As String
    Private mLastRefDataSync As Date
    Private mLastDataCheckOutAt As Date
    Private mLastLoadedAt As Date
    Private mSecurityCredentials As String
    Private mUpdateURL As String
    Private mEnableUpdates As Boolean
    Private mVendorDocumentsFolder As String
    Private mS1 As String
    Private mS2 As String
    Private mLastMastersUpdate As Date
    ''' <summary>
    ''' A fresh object reports Client, because the field is never initialized and Client has the
    ''' value 0.
    ''' </summary>
    Private mInstallationType As InstallationTypeEnum
    Private mPreviousCheckoutDate As Date
    ''' <summary>
    ''' Reload's Finally block sets this to -1.
    ''' </summary>
    Private mWebServerTimeout As Integer
    Private mWebServerProxy As String
    Private mExternalClientT1 As String
    Private mExternalClientT2 As String
    Private mExternalClientT3 As String
    Private mExternalClientT4 As String
    Private mExternalUserT1 As String
    Private mExternalUserT2 As String
    Private mExternalUserT3 As String
    Private mExternalUserT4 As String
    Private mExternalWebsite As String

    Public Property WebServerTimeout() As Integer
        Get
            Return mWebServerTimeout
        End Get
        Set(ByVal value As Integer)
            mWebServerTimeout = value
        End Set
    End Property

    Public Property WebServerProxy() As String
        Get
            Return mWebServerProxy
        End Get
        Set(ByVal value As String)
            mWebServerProxy = value
        End Set
    End Property

    ''' <summary>
    ''' The underlying values are Client 0, WebServer 1 and AppServer 2. Server and Extended reuse 1
    ''' and 0, so they compare equal to WebServer and Client and cannot be told apart at run time.
    ''' </summary>
    Public Enum InstallationTypeEnum
        Client
        WebServer
        AppServer
        ' The configuration editor (004) calls the web server's settings Server; the local
        ' reference data (053) calls a workstation's Extended.
        Server = WebServer
        Extended = Client
    End Enum

    Public Property InstallationType() As InstallationTypeEnum
        Get
            Return mInstallationType
        End Get
        Set(ByVal value As InstallationTypeEnum)
            mInstallationType = value
        End Set
    End Property

    Public Property S1() As String
        Get
            Return mS1
        End Get
        Set(ByVal value As String)
            mS1 = value
        End Set
    End Property

    Public Property S2() As String
        Get
            Return mS2
        End Get
        Set(ByVal value As String)
            mS2 = value
        End Set
    End Property

    Public Property EnableUpdates() As Boolean
        Get
            Return mEnableUpdates
        End Get
        Set(ByVal value As Boolean)
            mEnableUpdates = value
        End Set
    End Property

    Public Property UpdateURL() As String
        Get
            Return mUpdateURL
        End Get
        Set(ByVal value As String)
            mUpdateURL = value
        End Set
    End Property

    Public Property SecurityCredentials() As String
        Get
            Return mSecurityCredentials
        End Get
        Set(ByVal value As String)
            mSecurityCredentials = value
        End Set
    End Property

    Public Property IsOnLine() As Boolean
        Get
            Return mIsOnLine
        End Get
        Set(ByVal Value As Boolean)
            mIsOnLine = Value
        End Set
    End Property

    Public Property LocalDataPath() As String
        Get
            Return mLocalDataPath
        End Get
        Set(ByVal Value As String)
            mLocalDataPath = Value
        End Set
    End Property

    Public Property T1() As String
        Get
            Return mT1
        End Get
        Set(ByVal Value As String)
            mT1 = Value
        End Set
    End Property

    Public Property T2() As String
        Get
            Return mT2
        End Get
        Set(ByVal Value As String)
            mT2 = Value
        End Set
    End Property

    Public Property T3() As String
        Get
            Return mT3
        End Get
        Set(ByVal Value As String)
            mT3 = Value
        End Set
    End Property

    Public Property T4() As String
        Get
            Return mT4
        End Get
        Set(ByVal Value As String)
            mT4 = Value
        End Set
    End Property

    Public Property U1() As String
        Get
            Return mU1
        End Get
        Set(ByVal Value As String)
            mU1 = Value
        End Set
    End Property

    Public Property U2() As String
        Get
            Return mU2
        End Get
        Set(ByVal Value As String)
            mU2 = Value
        End Set
    End Property

    Public Property U3() As String
        Get
            Return mU3
        End Get
        Set(ByVal Value As String)
            mU3 = Value
        End Set
    End Property

    Public Property DbHelper() As String
        Get
            Return mDbHelper
        End Get
        Set(ByVal Value As String)
            mDbHelper = Value
        End Set
    End Property

    Public Property SessionManager() As String
        Get
            Return mSessionManager
        End Get
        Set(ByVal Value As String)
            mSessionManager = Value
        End Set
    End Property

    Public Property WicServicesURL() As String
        Get
            Return mWicServicesURL
        End Get
        Set(ByVal Value As String)
            mWicServicesURL = Value
        End Set
    End Property

    Public Property LastRefDataSync() As Date
        Get
            Return mLastRefDataSync
        End Get
        Set(ByVal Value As Date)
            mLastRefDataSync = Value
        End Set
    End Property

    Public Property LastDataCheckoutAt() As Date
        Get
            ' Drops the whole seconds on read but keeps the milliseconds, so a stored 10:15:42.300
            ' comes back as 10:15:00.300. XmlSerializer reads through this getter, so a saved file
            ' holds the trimmed value as well.
            Return mLastDataCheckOutAt.Subtract(New TimeSpan(0, 0, mLastDataCheckOutAt.Second))
        End Get
        Set(ByVal Value As Date)
            mLastDataCheckOutAt = Value
        End Set
    End Property

    ''' <summary>
    ''' Left out of the XML, so the file never carries a load time. Every Load sets it to Now, and
    ''' Reload compares the file's last write time against it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LastLoadedAt() As Date
        Get
            Return mLastLoadedAt
        End Get
        Set(ByVal Value As Date)
            mLastLoadedAt = Value
        End Set
    End Property

    Public Property VendorDocumentsFolder() As String
        Get
            Return mVendorDocumentsFolder
        End Get
        Set(ByVal Value As String)
            mVendorDocumentsFolder = Value
        End Set
    End Property

    Public Property LastMastersUpdate() As Date
        Get
            Return mLastMastersUpdate
        End Get
        Set(ByVal Value As Date)
            mLastMastersUpdate = Value
        End Set
    End Property

    Public Property PreviousCheckoutDate() As Date
        Get
            Return mPreviousCheckoutDate
        End Get
        Set(ByVal Value As Date)
            mPreviousCheckoutDate = Value
        End Set
    End Property

    Public Property ExternalClientT1() As String
        Get
            Return mExternalClientT1
        End Get
        Set(ByVal Value As String)
            mExternalClientT1 = Value
        End Set
    End Property

    Public Property ExternalClientT2() As String
        Get
            Return mExternalClientT2
        End Get
        Set(ByVal Value As String)
            mExternalClientT2 = Value
        End Set
    End Property

    Public Property ExternalClientT3() As String
        Get
            Return mExternalClientT3
        End Get
        Set(ByVal Value As String)
            mExternalClientT3 = Value
        End Set
    End Property

    Public Property ExternalClientT4() As String
        Get
            Return mExternalClientT4
        End Get
        Set(ByVal Value As String)
            mExternalClientT4 = Value
        End Set
    End Property

    Public Property ExternalUserT1() As String
        Get
            Return mExternalUserT1
        End Get
        Set(ByVal Value As String)
            mExternalUserT1 = Value
        End Set
    End Property

    Public Property ExternalUserT2() As String
        Get
            Return mExternalUserT2
        End Get
        Set(ByVal Value As String)
            mExternalUserT2 = Value
        End Set
    End Property

    Public Property ExternalUserT3() As String
        Get
            Return mExternalUserT3
        End Get
        Set(ByVal Value As String)
            mExternalUserT3 = Value
        End Set
    End Property

    Public Property ExternalUserT4() As String
        Get
            Return mExternalUserT4
        End Get
        Set(ByVal Value As String)
            mExternalUserT4 = Value
        End Set
    End Property

    Public Property ExternalWebsite() As String
        Get
            Return mExternalWebsite
        End Get
        Set(ByVal Value As String)
            mExternalWebsite = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the cached settings when mSettings holds text and reads the file otherwise; it is
    ''' the same as Load(False).
    ''' </summary>
    Public Overloads Shared Function Load() As SessionSettings

        Return (Load(False))

    End Function

    ''' <summary>
    ''' Reads the given path instead of the default file. mFileName is set before the existence
    ''' check. For a missing file, a later Save() therefore writes to this path, and the returned
    ''' object is a default instance with IsOnLine False and the strings Nothing. The text read also
    ''' replaces the shared cache, so a following Load() returns this file's content rather than
    ''' that of SessionSettings.xml.
    ''' </summary>
    Public Overloads Shared Function Load(ByVal filename As String) As SessionSettings

        Dim settings As New SessionSettings

        Dim x As New XmlSerializer(settings.GetType())

        Try
            mFileName = filename
            If File.Exists(mFileName) Then

                Dim str As New StreamReader(mFileName)
                mSettings = str.ReadToEnd()
                ' The text just read is deserialized, so a byte-order mark at the start of the
                ' file (which ReadToEnd has already skipped) does not reach the XML reader.
                settings = x.Deserialize(New StringReader(mSettings))
                str.Close()
                str = Nothing

            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            ' Runs even when reading fails, before the exception leaves the method. LastLoadedAt
            ' is not serialized, so it is always set here and never read from the file.
            settings.LastLoadedAt = Now
            x = Nothing
        End Try

        Return settings

    End Function

    ''' <summary>
    ''' With ForceReload False and text in the cache, no file is touched: the cached XML is
    ''' deserialized into a new instance. Callers therefore never share an object, and a change made
    ''' to one instance stays invisible to others until it is saved and loaded again. An empty
    ''' cache, or ForceReload True, rebuilds mFileName from Utilities.SettingsPath and rereads the
    ''' file. If the file is missing, a default instance is returned and the cache is left as it
    ''' was.
    ''' </summary>
    Public Overloads Shared Function Load(ByVal ForceReload As Boolean) As SessionSettings

        Dim settings As New SessionSettings
        Dim x As New XmlSerializer(settings.GetType())

        Try
            ' Or evaluates both operands; an empty cache or a forced reload each send control to
            ' the disk branch.
            If (mSettings.Length = 0 Or ForceReload) Then
                mFileName = Path.Combine(Utilities.SettingsPath, "SessionSettings.xml")

                If File.Exists(mFileName) Then
                    Dim str As New StreamReader(mFileName)
                    mSettings = str.ReadToEnd()
                    settings = x.Deserialize(New StringReader(mSettings))
                    str.Close()
                    str = Nothing
                End If
            Else
                ' In the cached branch mFileName is not reset, so it still names whichever file
                ' filled the cache, possibly one read through Load(filename).
                Dim streamSettings As New StringReader(mSettings)
                settings = x.Deserialize(streamSettings)
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            settings.LastLoadedAt = Now
            x = Nothing
        End Try

        Return settings

    End Function

    ''' <summary>
    ''' Updates this instance from individual elements of the file at mFileName instead of going
    ''' through the serializer. Fields whose element is absent keep their current values, except the
    ''' online flag, which becomes True.
    ''' </summary>
    Private Sub Reload()

        Try

            Dim FileLastModified As DateTime

            '
            ' If the file has not changed since the last 
            ' load, no need to load it again.
            '
            If mLastLoadedAt <> Nothing AndAlso File.Exists(mFileName) Then
                FileLastModified = File.GetLastWriteTime(mFileName)
                If FileLastModified <= mLastLoadedAt Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            Dim doc As New XmlDocument
            ' With no resolver set, external resources that the file refers to are not fetched
            ' while the document loads.
            doc.XmlResolver = Nothing
            doc.Load(mFileName)

            ' An absent IsOnline element sets the instance online rather than keeping the previous
            ' value. Text that CType cannot convert to Boolean throws and ends the reload.
            If Not doc.GetElementById("IsOnline") Is Nothing Then
                mIsOnLine = CType(doc.GetElementById("IsOnline").InnerText, Boolean)
            Else
                mIsOnLine = True
            End If

            If Not doc.GetElementById("LocalDataPath") Is Nothing Then
                mLocalDataPath = doc.GetElementById("LocalDataPath").InnerText
            End If

            If Not doc.GetElementById("T1") Is Nothing Then
                mT1 = doc.GetElementById("T1").InnerText
            End If

            If Not doc.GetElementById("T2") Is Nothing Then
                mT2 = doc.GetElementById("T2").InnerText
            End If

            If Not doc.GetElementById("T3") Is Nothing Then
                mT3 = doc.GetElementById("T3").InnerText
            End If

            If Not doc.GetElementById("T4") Is Nothing Then
                mT4 = doc.GetElementById("T4").InnerText
            End If

            If Not doc.GetElementById("U1") Is Nothing Then
                mU1 = doc.GetElementById("U1").InnerText
            End If

            If Not doc.GetElementById("U2") Is Nothing Then
                mU2 = doc.GetElementById("U2").InnerText
            End If

            If Not doc.GetElementById("U3") Is Nothing Then
                mU3 = doc.GetElementById("U3").InnerText
            End If

            If Not doc.GetElementById("DbHelper") Is Nothing Then
                mDbHelper = doc.GetElementById("DbHelper").InnerText
            End If

            If Not doc.GetElementById("WicServicesURL") Is Nothing Then
                mWicServicesURL = doc.GetElementById("WicServicesURL").InnerText
            End If

            If Not doc.GetElementById("LastRefDataSync") Is Nothing Then
                ' A date is assigned only when IsDate accepts its text, so an unparsable value
                ' keeps the current date instead of throwing; the same rule holds for the other
                ' date elements below.
                If IsDate(doc.GetElementById("LastRefDataSync").InnerText) Then
                    mLastRefDataSync = doc.GetElementById("LastRefDataSync").InnerText
                End If
            End If

            If Not doc.GetElementById("LastDataCheckOutAt") Is Nothing Then
                If IsDate(doc.GetElementById("LastDataCheckOutAt").InnerText) Then
                    mLastDataCheckOutAt = doc.GetElementById("LastDataCheckOutAt").InnerText
                End If
            End If

            If Not doc.GetElementById("S1") Is Nothing Then
                mS1 = doc.GetElementById("S1").InnerText
            End If

            If Not doc.GetElementById("S2") Is Nothing Then
                mS2 = doc.GetElementById("S2").InnerText
            End If

            If Not doc.GetElementById("InstallationType") Is Nothing Then
                ' The comparison ignores case. Any other text, including an empty element, maps to
                ' Client, while an absent element leaves the current type unchanged.
                If doc.GetElementById("InstallationType").InnerText.ToUpper = "CLIENT" Then
                    mInstallationType = SessionSettings.InstallationTypeEnum.Client
                ElseIf doc.GetElementById("InstallationType").InnerText.ToUpper = "WEBSERVER" Then
                    mInstallationType = SessionSettings.InstallationTypeEnum.WebServer
                ElseIf doc.GetElementById("InstallationType").InnerText.ToUpper = "APPSERVER" Then
                    mInstallationType = SessionSettings.InstallationTypeEnum.AppServer
                Else
                    mInstallationType = SessionSettings.InstallationTypeEnum.Client
                End If
            End If

            If Not doc.GetElementById("LastMastersUpdate") Is Nothing Then
                If IsDate(doc.GetElementById("LastMastersUpdate").InnerText) Then
                    mLastMastersUpdate = doc.GetElementById("LastMastersUpdate").InnerText
                End If
            End If

            If Not doc.GetElementById("PreviousCheckoutDate") Is Nothing Then
                If IsDate(doc.GetElementById("PreviousCheckoutDate").InnerText) Then
                    mPreviousCheckoutDate = doc.GetElementById("PreviousCheckoutDate").InnerText
                End If
            End If

            If Not doc.GetElementById("WebServerProxy") Is Nothing Then
                mWebServerProxy = doc.GetElementById("WebServerProxy").InnerText
            End If

            doc = Nothing

        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block also runs on the early Exit Sub paths. Every call therefore resets
            ' the timeout to -1 and stamps mLastLoadedAt with Now, even when no file was read or
            ' an error is rethrown.
            mWebServerTimeout = -1
            mLastLoadedAt = Now
        End Try

    End Sub

    ''' <summary>
    ''' Writes to filename.new first and only then replaces filename, so a serializer failure leaves
    ''' the existing file as it was. The swap runs only when both files exist; when filename does
    ''' not exist yet, the output stays under the .new name and the cache is kept.
    ''' </summary>
    Public Sub Save(ByVal filename As String)

        Dim x As New XmlSerializer(Me.GetType())

        Try

            mFileName = filename

            Dim str As New StreamWriter(mFileName & ".new", False)
            x.Serialize(str, Me)
            str.Close()
            str = Nothing

            If IO.File.Exists(mFileName) AndAlso IO.File.Exists(mFileName & ".new") Then

                ' Deletes the old file, copies the new one over, then removes the .new file.
                ' Clearing mSettings afterwards makes the next Load() read the new file instead of
                ' old cached text.
                System.IO.File.Delete(mFileName)
                System.IO.File.Copy(mFileName & ".new", mFileName)
                System.IO.File.Delete(mFileName & ".new")

                mSettings = ""

            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            x = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Writes to the path held in the shared mFileName, so a Load or a Save(filename) must have set
    ''' it first; the same .new-then-swap steps follow.
    ''' </summary>
    Public Sub Save()

        Dim x As New XmlSerializer(Me.GetType())

        Try

            ' A Client installation whose WicServicesURL is Nothing or whitespace is not saved at
            ' all, and the call returns without error. For example, Client with a WicServicesURL
            ' of "  " writes nothing, while WebServer with the same URL is saved.
            If Me.InstallationType = InstallationTypeEnum.Client And (Me.WicServicesURL Is Nothing OrElse Me.WicServicesURL.Trim.Length = 0) Then
                Exit Sub
            End If

            Dim str As New StreamWriter(mFileName & ".new", False)
            x.Serialize(str, Me)
            str.Close()
            str = Nothing

            If IO.File.Exists(mFileName) AndAlso IO.File.Exists(mFileName & ".new") Then

                System.IO.File.Delete(mFileName)
                System.IO.File.Copy(mFileName & ".new", mFileName)
                System.IO.File.Delete(mFileName & ".new")

                mSettings = ""

            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            x = Nothing
        End Try

    End Sub

End Class
End Namespace
