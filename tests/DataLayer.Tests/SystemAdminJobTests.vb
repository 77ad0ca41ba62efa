Imports WIC.Security

Public Class SystemAdminJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    Private Shared Function Entry(ByVal used As Date) As AccessLogItem
        Dim item As New AccessLogItem()
        item.AgencyId = "000"
        item.ServiceSiteId = "000"
        item.ApplicationName = "WIC System Admin"
        item.ApplicationStart = "0900"
        item.DateUsed = used
        item.UserId = "clinic1"
        item.MachineId = "BOX"
        Return item
    End Function

    <Fact>
    Public Sub TheAccessLogListsAProgramsEntryAndExitAndPurgesTheEntriesBeforeTheDateGiven()
        Dim today As Integer = New SecurityManager().LogSystemEntry(Entry(Date.Today))
        Call New SecurityManager().LogSystemEntry(Entry(Date.Today.AddDays(-40)))
        Call New SecurityManager().LogSystemExit(today)

        Dim listed As AccessLogItems = New SecurityManager().GetAccessLogItems("clinic1", Date.Today.AddDays(-60), Date.Today)
        Assert.Equal(2, listed.Count)
        Call New SecurityManager().PurgeAccessLog(Date.Today.AddDays(-30))

        listed = New SecurityManager().GetAccessLogItems("clinic1", Date.Today.AddDays(-60), Date.Today)
        Assert.Equal(1, listed.Count)
        Assert.Equal(today, listed(0).LogEntryId)
        Assert.False(String.IsNullOrEmpty(listed(0).ApplicationEnd))
    End Sub

    <Fact>
    Public Sub AnEBTBatchFilesNextSequenceNumberIsTheOneItIsResetTo()
        Dim sequence As New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber()
        Assert.Equal(1L, sequence.GetNextSequenceNumber("APL"))
        Call New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().ResetSequenceNumber("APL", 7)
        Assert.Equal(7L, New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().GetNextSequenceNumber("APL"))
    End Sub

    ''' <summary>Y4: the EBT settings saved in the EBT management window are the ones it reads back.</summary>
    <Fact>
    Public Sub TheEBTSettingsSavedAreTheOnesReadBack()
        Dim settings As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
        settings.LoadConnectionInfo()
        settings.EBTBatchFileReceivePath = "/srv/ebt/receive"
        settings.FileArchivePath = "/srv/ebt/archive"
        settings.SaveEBTConnectionInfo()

        Dim saved As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
        saved.LoadConnectionInfo()
        Assert.Equal("/srv/ebt/receive", saved.EBTBatchFileReceivePath)
        Assert.Equal("/srv/ebt/archive", saved.FileArchivePath)
    End Sub

End Class
