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
        mServer.UseAsLocalDatabase()

        Assert.True(WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers())
    End Sub

End Class
