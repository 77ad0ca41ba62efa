''' <summary>
''' P8 Outreach Listing Report: the outreach agencies the report lists (055 ParticipantManager.GetOutReachAgencies,
''' V_OUTREACHAGENCY) are the agencies kept in OUTREACHAGENCY, with their agency's and county's names.
''' </summary>
Public Class OutreachListingJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheOutreachListingListsTheOutreachAgenciesKept()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO OUTREACHAGENCY (OUTREACHAGENCYID, AGENCYID, ORGANIZATIONNAME, CONTACTNAME, ADDRESS, CITY, STATECD, ZIPCODE, TELEPHONE, COUNTYCD) VALUES (5591, '010', 'Food Bank North', 'Pat Lee', '1 Main St', 'Capital', 'ST', '12345', '5551234567', '001')")
        Dim agencies = New WIC.Participant.ParticipantManager().GetOutReachAgencies("", "123").Cast(Of WIC.Utilities.OutreachAgencyListItem)().ToList()
        Dim bank = agencies.Single(Function(a) a.OrganizationName = "Food Bank North")
        Assert.Equal("1 Main St", bank.Address1)
        Assert.Equal("Central Agency", bank.AgencyName)
    End Sub

End Class
