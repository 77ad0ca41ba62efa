' Keeps every user's settings in one SOAP-serialized file, defaultSettings.xml, placed beside the
' executing assembly. GetSettings loads the whole collection lazily on its first call, then
' returns the entry for a name, creating and caching one when none exists. SaveSettings goes
' through GetSettings, so it also triggers the load. It copies the agency and clinic ids into the
' cached entry and then rewrites the file from the whole cached collection. Entries created by
' GetSettings live only in memory until some SaveSettings call writes the file.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Reflection

Imports WIC.Shared.Settings

Namespace Settings
    Public Class SettingsManager
        Private mUsersSettings As UsersSettings
        ''' <summary>
        ''' The path is resolved once per instance from the assembly's directory.
        ''' </summary>
        Private mFileName As String = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location), "defaultSettings.xml")

        ''' <summary>
        ''' A missing file yields an empty collection. If reading fails, the exception escapes
        ''' before mUsersSettings is assigned, so the next GetSettings call tries the load again.
        ''' </summary>
        Private Sub LoadSettings()
            Dim fs As FileStream
            Dim loadedSettings As UsersSettings
            Dim soapFormatter As New SoapFormatter()

            fs = Nothing

            Try
                If File.Exists(mFileName) Then

                    ' Open the file containing the data that you want to deserialize.
                    fs = New FileStream(mFileName, FileMode.Open)

                    loadedSettings = CType(soapFormatter.Deserialize(fs), UsersSettings)
                Else
                    loadedSettings = New UsersSettings
                End If

            Catch ex As SerializationException
                Throw ex
            Catch ex As IOException
                Throw ex
            Catch ex As Exception
                Throw ex
            Finally

                ' The stream is closed whether deserialization succeeded or threw.
                If fs IsNot Nothing Then
                    fs.Close()
                End If

            End Try

            mUsersSettings = loadedSettings
        End Sub

        Public Function GetSettings(ByVal userName As String) As UserSettings

            If mUsersSettings Is Nothing Then
                LoadSettings()
            End If

            ' The indexer compares trimmed names and gives Nothing when no entry matches.
            Dim settings = mUsersSettings(userName)

            If settings Is Nothing Then
                settings = New UserSettings

                settings.UserName = userName

                ' The new entry is cached here but reaches disk only on a later SaveSettings.
                mUsersSettings.Add(settings)
            End If

            Return settings

        End Function


        Public Sub SaveSettings(ByVal userSettings As UserSettings)

            ' This returns the cached instance, so the assignments below change mUsersSettings
            ' directly. Only the agency and clinic ids are taken from the caller's object.
            Dim savedSettings = GetSettings(userSettings.UserName)

            If savedSettings Is Nothing Then
                savedSettings = New UserSettings()
            End If

            savedSettings.DefaultSettings.ClinicAppDefaultLocation.AgencyId = userSettings.DefaultSettings.ClinicAppDefaultLocation.AgencyId

            savedSettings.DefaultSettings.ClinicAppDefaultLocation.ClinicId = userSettings.DefaultSettings.ClinicAppDefaultLocation.ClinicId

            Dim fs As FileStream
            Dim soapFormatter As New SoapFormatter()

            fs = Nothing

            Try
                ' FileMode.Create truncates any existing file, so each save writes out the full
                ' collection.
                fs = New FileStream(mFileName, FileMode.Create)

                soapFormatter.Serialize(fs, mUsersSettings)

            Catch ex As SerializationException
                Throw ex
            Catch ex As IOException
                Throw ex
            Catch ex As Exception
                Throw ex
            Finally

                If fs IsNot Nothing Then
                    fs.Close()
                End If

            End Try

        End Sub

    End Class
End Namespace
