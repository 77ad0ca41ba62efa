Imports WIC.Participant

''' <summary>The stand-in as a clinic's local database holding the state's business rules (db/referencedata.sql has UseLocalMIMETOServer).</summary>
Public Class StateRulesServer
    Inherits StandInServer

    Public Sub New()
        Dim helper = NewHelper()
        helper.ExecuteNonQuery("UPDATE STATEBUSINESSRULES SET VALUE = 'Y' WHERE CATEGORYID IN ('CERTTOMONTHEND', 'ENDCERTBEFOREWEEKEND')")
    End Sub

End Class

''' <summary>
''' The state's business rules as an offline workstation reads them: from STATEBUSINESSRULES of the local database
''' that SessionSettings' T1-T4 name.
''' </summary>
Public Class BusinessRulesTests
    Implements IClassFixture(Of StateRulesServer)

    Private ReadOnly mServer As StateRulesServer

    Public Sub New(server As StateRulesServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheLocalServerRuleIsReadFromTheStatesBusinessRules()
        Assert.True(WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers())
    End Sub

    <Fact>
    Public Sub APostpartumCertificationRunsSixMonthsToTheMonthEndAndStopsBeforeTheWeekend()
        Dim participant As New Participant()
        participant.Member = New Member()
        participant.Member.DateOfBirth = #5/2/1990#
        participant.Certification = New Certification()
        participant.Certification.WicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding
        participant.Postpartum = New Postpartum()
        participant.Postpartum.ActualDeliveryDate = #2/10/2024#
        Dim endDate As Date

        participant.DetermineCertEndDate(endDate)

        ' 8/10/2024, moved to the month's end (Saturday 8/31), then back to Friday.
        Assert.Equal(#8/30/2024#, endDate)
    End Sub

End Class
