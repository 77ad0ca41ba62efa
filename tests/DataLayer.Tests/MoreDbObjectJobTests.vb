Imports WIC.ServiceAgents

''' <summary>
''' Participant Folder > household > EBT account (062 frmHouseholdNew's View EBA opens frmHHEBTAccount, whose save asks
''' ParticipantServicesAgent.HouseholdHasAnActiveCertification over uspHouseholdHasAnActiveCertification).
''' </summary>
Public Class HouseholdActiveCertificationJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub OnlyAHouseholdWithACertifiedMemberHasAnActiveCertification()
        AddHousehold("10000551")
        AddMember("20000551", "10000551", "Hana", Today.AddYears(-2), "C", 551, Today.AddMonths(6))
        AddMember("20000552", "10000551", "Ivy", Today.AddYears(-3), "C")
        AddHousehold("10000552")
        AddMember("20000553", "10000552", "Jo", Today.AddYears(-2), "C")

        Assert.True(Instance.ParticipantServicesAgent().HouseholdHasAnActiveCertification("10000551"))
        Assert.False(Instance.ParticipantServicesAgent().HouseholdHasAnActiveCertification("10000552"))
    End Sub

End Class
