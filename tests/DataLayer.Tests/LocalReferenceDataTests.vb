Imports System.IO

''' <summary>
''' The session manager's update of the local reference data (at login and the tray's Update Local Reference Data),
''' offline against the clinic's local database: each table the reference-table catalogue names is written into the
''' workstation's LocalData folder as an XML file.
''' </summary>
Public Class LocalReferenceDataTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub AnUpdateWritesTheCataloguedTablesIntoTheLocalDataFolder()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wic-localdata-" & Guid.NewGuid().ToString("N"))
        ' The update saves the settings, after which they are read from the programs' folder: they are put there.
        Dim settingsFile As String = Path.Combine(WIC.Common.Utilities.SettingsPath, "SessionSettings.xml")
        Dim previous As String = If(File.Exists(settingsFile), File.ReadAllText(settingsFile), Nothing)
        Directory.CreateDirectory(folder)
        Try
            Dim settings As WIC.Common.SessionSettings = WIC.Common.SessionSettings.Load()
            settings.LocalDataPath = folder
            Using writer As New StreamWriter(settingsFile)
                Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WIC.Common.SessionSettings))
                serializer.Serialize(writer, settings)
            End Using
            WIC.Common.SessionSettings.Load(True)
            ' The update runs for the signed-on staff member (the reference data's clinic1), as frmUpdateRefData sets it.
            WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
            Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(New WIC.Shared.Security.AuthenticationManager().CurrentUser)

            Call New WIC.LocalCache.LocalReferenceData().RetrieveUpdates()

            Dim rules As New DataSet()
            rules.ReadXml(Path.Combine(folder, "statebusinessrules.xml"))
            Assert.Contains(rules.Tables(0).Rows.Cast(Of DataRow)(), Function(row) CStr(row("CATEGORYID")) = "UseLocalMIMETOServer")
            Assert.True(File.Exists(Path.Combine(folder, "agency.xml")))
        Finally
            Directory.Delete(folder, True)
            If previous Is Nothing Then File.Delete(settingsFile) Else File.WriteAllText(settingsFile, previous)
        End Try
    End Sub

    <Fact>
    Public Sub ACountyAddedIsBroughtByTheNextUpdateOfAWorkstationUpdatedBeforeIt()
        ' As the county window saves one (U3), then the login's update asks for the tables changed since its last one (S2).
        Dim manager As New WIC.Utilities.SystemManager()
        Dim lastUpdate As Date = Today.AddDays(-1)
        Assert.False(manager.GetLocalRefData(lastUpdate).Tables.Contains("County"))

        manager.SaveCounty(New WIC.Utilities.County With {.CountyCode = "004", .Name = "Lake County", .FipsCode = "004", .StateCode = "ZZ"})

        Assert.True(manager.GetLocalRefData(lastUpdate).Tables.Contains("County"))
    End Sub

End Class
