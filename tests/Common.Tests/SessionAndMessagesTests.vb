' Tests three helpers: SessionSettings saved to a temporary XML file and loaded back,
' ResourceManager message lookup with its arguments filled in, and how command-line arguments
' choose the help file and the application mode. The settings test works only on its own uniquely
' named file and removes it afterwards.
Imports System.IO

Public Class SessionSettingsTests

    <Fact>
    Public Sub SavedSettingsLoadBackFromTheFile()
        Dim file As String = Path.Combine(Path.GetTempPath(), "SessionSettings-" & Guid.NewGuid().ToString("N") & ".xml")
        ' The file is created empty first, so Save writes over a file that already exists.
        IO.File.WriteAllText(file, "")
        Try
            Dim settings As New SessionSettings()
            settings.WicServicesURL = "http://localhost/Wic.Services/"
            settings.SessionManager = "WicSessionManager.exe"
            settings.IsOnLine = False
            settings.InstallationType = SessionSettings.InstallationTypeEnum.Server
            settings.VendorDocumentsFolder = "C:\Documents du vendeur\Caf" & ChrW(233)
            settings.Save(file)

            Dim loaded As SessionSettings = SessionSettings.Load(file)

            ' After Save returns, no file named with ".new" added remains beside the settings
            ' file.
            Assert.False(IO.File.Exists(file & ".new"))
            Assert.Equal("http://localhost/Wic.Services/", loaded.WicServicesURL)
            Assert.Equal("WicSessionManager.exe", loaded.SessionManager)
            Assert.False(loaded.IsOnLine)
            ' Saved as Server, the installation type reads back as WebServer.
            Assert.Equal(SessionSettings.InstallationTypeEnum.WebServer, loaded.InstallationType)
            ' The settings read again from the text kept after the file's load keep their non-ASCII characters.
            Assert.Equal("C:\Documents du vendeur\Caf" & ChrW(233), SessionSettings.Load().VendorDocumentsFolder)
        Finally
            ' The temporary file is deleted even when an assertion fails.
            IO.File.Delete(file)
        End Try
    End Sub

End Class

Public Class ResourceManagerTests

    <Fact>
    Public Sub GetStringFillsTheArgumentsAndNamesAnUnknownId()
        Assert.Equal("You do not have permission to edit Food Item.", ResourceManager.GetString(5109D, "edit", "Food Item"))
        ' An unknown id gives a text naming that id instead of an exception.
        Assert.Equal("Message 99999 is not available.", ResourceManager.GetString(99999D))
    End Sub

End Class

Public Class HelpAndModeTests

    <Fact>
    Public Sub TheCommandLineChoosesTheHelpFile()
        ' "cas" chooses CentAdmn.chm, "clinic" chooses Clinic.chm and "STATE" chooses
        ' StateOfc.chm, whatever the case of the program name.
        Assert.Equal("..\help\CentAdmn.chm", HelpIntegration.GetHelpPath("PARTICIPANTLIST.EXE", "cas"))
        ' ParticipantFolder passes its mode fifth, after the participant's ids.
        Assert.Equal("..\help\Clinic.chm", HelpIntegration.GetHelpPath("participantfolder.exe", "1", "2", "3", "clinic"))
        Assert.Equal("..\help\StateOfc.chm", HelpIntegration.GetHelpPath("Other.exe", "STATE"))
    End Sub

    <Fact>
    Public Sub TheCommandLineSetsTheApplicationMode()
        ' With "STATE" in fourth place, clinic mode is off; the next call, with "clinic" after the
        ' program name, turns it on, so each call replaces the mode the previous one set.
        Utilities.SetApplicationMode(New String() {"123", "45", "6", "STATE"})
        Assert.False(Utilities.ApplicationModeIsClinic)
        Utilities.SetApplicationMode(New String() {"ParticipantList.exe", "clinic"})
        Assert.True(Utilities.ApplicationModeIsClinic)
    End Sub

End Class
