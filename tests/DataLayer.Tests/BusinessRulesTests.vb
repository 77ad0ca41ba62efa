Imports System.IO
Imports DRALENIA.BPDS.Security

''' <summary>
''' The state's business rules as an offline workstation reads them: from STATEBUSINESSRULES of the local database
''' that SessionSettings' T1-T4 name.
''' </summary>
Public Class BusinessRulesTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
    End Sub

    <Fact>
    Public Sub TheLocalServerRuleIsReadFromTheStatesBusinessRules()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO STATEBUSINESSRULES (CATEGORYID, VALUE, DESCRIPTION) VALUES ('UseLocalMIMETOServer', 'Y', 'Clinics use local servers')")
        Dim key As String = Nothing, vector As String = Nothing
        Utilities.GetParts(key, vector)
        Dim crypto As New CryptographicProvider()
        Dim settings As New SessionSettings()
        settings.IsOnLine = False
        settings.WicServicesURL = "http://localhost/Wic.Services/"
        settings.LocalDataPath = Path.GetTempPath()
        settings.T1 = crypto.Encrypt("127.0.0.1," & mServer.Port, key, vector)
        settings.T2 = crypto.Encrypt("WIC", key, vector)
        settings.T3 = crypto.Encrypt("wic", key, vector)
        settings.T4 = crypto.Encrypt("wic", key, vector)
        Dim file As String = Path.Combine(Path.GetTempPath(), "SessionSettings-" & Guid.NewGuid().ToString("N") & ".xml")
        Using writer As New StreamWriter(file)
            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(SessionSettings))
            serializer.Serialize(writer, settings)
        End Using
        SessionSettings.Load(file)
        IO.File.Delete(file)

        Assert.True(WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers())
    End Sub

End Class
