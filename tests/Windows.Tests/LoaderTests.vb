' Starts a program through WicApploader's Loader inside an application domain of its own, then
' checks the arguments that program received. The program writes those arguments to a file whose
' path the ARGS_RECORD variable names.
Imports System.IO

Public Class LoaderTests

    ''' <summary>Runs in a domain whose base directory is the program folder, as WicApploader's own is.</summary>
    Private Shared Sub StartParticipantListThroughTheLoader()
        Dim loader As New WicApploader.Loader()
        loader.LoadApplication(New String() {"ArgsRecorder.exe", "ParticipantList.exe", Nothing, "clinic"})
    End Sub

    <Fact>
    Public Sub TheLoaderStartsTheProgramBesideItWithTheRestOfTheArgumentsJoinedBySpaces()
        Dim record As String = Path.Combine(Path.GetTempPath(), "wic-loader-" & Guid.NewGuid().ToString("N") & ".txt")
        Environment.SetEnvironmentVariable("ARGS_RECORD", record)
        Dim setup As New AppDomainSetup()
        ' The separator is appended so that the domain's base directory ends with one.
        setup.ApplicationBase = Path.GetDirectoryName(GetType(LoaderTests).Assembly.Location) & Path.DirectorySeparatorChar
        Dim programDomain As AppDomain = AppDomain.CreateDomain("WicApploader", Nothing, setup)

        programDomain.DoCallBack(AddressOf StartParticipantListThroughTheLoader)

        AppDomain.Unload(programDomain)
        ' Polls up to 100 times at 100 ms, about ten seconds in all, because the record appears
        ' only once the started program has written it.
        For i As Integer = 1 To 100
            If File.Exists(record) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Threading.Thread.Sleep(200)
        Assert.Equal("ParticipantList.exe|clinic", File.ReadAllText(record))
        File.Delete(record)
    End Sub

End Class
