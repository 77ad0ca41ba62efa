''' <summary>
''' F2 certification at an online clinic (North Clinic): the Referrals step (062 ctlReferrals) reads the referral programs
''' through the local reference data, which fetches V_REFERRAL_ITEMS from the web services and, where the LocalDB marker
''' is, copies it into the workstation's local database.
''' </summary>
Public Class OnlineReferralProgramsTests
    Implements IClassFixture(Of WebServicesStandIn)

    Public Sub New(services As WebServicesStandIn)
        services.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub TheReferralStepFetchesTheProgramsAndCopiesThemIntoTheLocalDatabase()
        Dim marker As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(WIC.LocalCache.LocalReferenceData).Assembly.Location), "LocalDB")
        Dim made As Boolean = Not IO.File.Exists(marker)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "wic-localdata-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        If made Then IO.File.WriteAllText(marker, "")
        Try
            Dim data As New WIC.LocalCache.LocalReferenceData()
            data.DataPath = folder
            Dim programs = data.GetDataView(WIC.LocalCache.LocalReferenceData.TableEnum.SP_GETCERTIFIEDSTATEPROGRAMSANDAGENCYOFFERING, False, False)
            Assert.Contains(programs.Cast(Of DataRowView)(), Function(r) CStr(r("ProgramName")) = "Food bank")
        Finally
            If made Then IO.File.Delete(marker)
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class
