''' <summary>
''' P8 Benefit Pickup report and letters (062 BenefitPickupInvoker; ParticipantManager.GetCheckPickupListItems over the
''' GetBenefitPickup procedure): the certified members whose benefits run out before the report date.
''' </summary>
Public Class BenefitPickupJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AMemberWhoseBenefitsRunOutIsDueForPickupAndOneWithBenefitsIsNot()
        AddHousehold("10000041")
        AddMember("20000041", "10000041", "Gail", Today.AddYears(-30), "P", 41, Today.AddMonths(6))
        AddMember("20000042", "10000041", "Hal", Today.AddYears(-2), "C", 42, Today.AddMonths(6))
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, LASTUSEDATE) VALUES (41, '20000041', '010', '011', '{0:yyyy-MM-dd}')", Today.AddDays(40))
        Dim due = New WIC.Participant.ParticipantManager().GetCheckPickupListItems({"011"}, Today.AddDays(10), Today.AddDays(10), "010").Cast(Of WIC.Participant.CheckPickupListItem)()
        Assert.Equal({"20000042:20000041"}, due.Where(Function(d) d.StateWicId.StartsWith("2000004")).Select(Function(d) d.StateWicId & ":" & d.EldestHouseholdMemberId))
    End Sub

End Class
