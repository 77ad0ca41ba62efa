''' <summary>
''' Issue 50 (h50b): jobs walked at the state office and the online North Clinic, through the web services stand-in as
''' their windows ask.
''' </summary>
Public Class H50bTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.ServiceAgents.ServiceInstance.ParticipantServices().Url = mServices.Url & "Wic.Services/ParticipantServices.asmx"
    End Sub

    ''' <summary>
    ''' Referrals from WIC to Outside Agencies at the state office: the agency picked in its agency dialog (010) finds
    ''' the referral made at its North Clinic; the state office's own agency (000, what the list sent) finds none.
    ''' </summary>
    <Fact>
    Public Sub TheReferralReportListsTheReferralsOfTheAgencyPicked()
        Dim helper = mServices.NewCentralHelper()
        helper.ExecuteNonQuery("INSERT INTO REFERRALCONTACT (STATEWICID, REFERRALDATE, AGENCYID, SERVICESITEID) VALUES ('R5000001', '" & Today.ToString("yyyy-MM-dd") & " 00:00:00.000', '010', '012')")
        helper.ExecuteNonQuery("INSERT INTO REFERRALCONTACTITEM (STATEWICID, REFERRALDATE, STATELOCAL, PROGRAMID, ORGANIZATIONID) VALUES ('R5000001', '" & Today.ToString("yyyy-MM-dd") & " 00:00:00.000', 'S', 2, NULL)")
        Dim agent = WIC.ServiceAgents.Instance.ParticipantServicesAgent()
        Dim items = agent.GetReferrals("010", {"011", "012"}, Today.AddDays(-1), Today)
        Assert.Equal({"R5000001:Central Agency:North Clinic:Food bank"}, items.Cast(Of WIC.Participant.ReferralContactReportListItem)().Select(Function(i) i.StateWicId & ":" & i.AgencyName & ":" & i.ServiceSiteName & ":" & i.StateProgram))
        Assert.Empty(agent.GetReferrals("000", {"011", "012"}, Today.AddDays(-1), Today).Cast(Of Object)())
    End Sub

    ''' <summary>
    ''' Send Form Letters, a custom letter to a vendor by e-mail (064 frmVendorLetterGenerationCustom): the vendor agent
    ''' asks the web services whether the e-mail server answers before it submits the mail; a server listening answers.
    ''' </summary>
    <Fact>
    Public Sub TheEmailServerListeningIsAvailableToTheVendorLetters()
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Try
            WIC.ServiceAgents.ServiceInstance.VendorServices().Url = mServices.Url & "Wic.Services/VendorServices.asmx"
            Assert.True(WIC.ServiceAgents.Instance.VendorServicesAgent().IsEmailServerAvailable("127.0.0.1", CType(server.LocalEndpoint, Net.IPEndPoint).Port.ToString()))
        Finally
            server.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The vendor folder's address manager, Lookup (061 frmAddressLookup): the addresses kept whose line holds what was
    ''' typed, with their id, which the address edited takes to share the address picked.
    ''' </summary>
    <Fact>
    Public Sub TheAddressLookupListsTheAddressesKeptThatMatch()
        WIC.ServiceAgents.ServiceInstance.SystemServices().Url = mServices.Url & "Wic.Services/SystemService.asmx"
        Dim found = CType(WIC.Common.Utilities.FromXMLToObject(WIC.ServiceAgents.ServiceInstance.SystemServices().LookupAddress("Main", "", "", "", ""), GetType(DataSet)), DataSet)
        Assert.Equal({"1:20 Main Street:99002", "2:45 Main Street:99002"}, found.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) r("AddressID") & ":" & r("Address1") & ":" & CStr(r("ZIPCode")).Substring(0, 5)))
    End Sub

End Class
