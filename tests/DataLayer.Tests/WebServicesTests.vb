Imports System.Net
Imports System.Web.Services.Protocols
Imports WIC.ServiceAgents

''' <summary>The programs' SOAP clients (057 ServiceInstance) against the central web services stand-in.</summary>
Public Class WebServicesTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub APeerGroupOfTheCentralDatabaseComesThroughTheVendorService()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO PEERGROUP (PEERGROUP, DESCRIPTION, PERCENTOVER, BILLINGPERCENT, ISOVER50) VALUES (7, 'Rural supermarkets', '10', 0, 'N')")

        Dim peerGroups As New WIC.Vendor.PeerGroups()
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetPeerGroups(), CType(peerGroups, BusinessObjectCollection))

        Assert.Equal("Rural supermarkets", peerGroups.Cast(Of WIC.Vendor.PeerGroup)().Single(Function(p) p.PeerGroupCode = 7).Description)
    End Sub

    <Fact>
    Public Sub AFailingOperationReachesTheCallerAsASoapExceptionWithItsMessage()
        Dim fault = Assert.Throws(Of SoapException)(Sub() ServiceInstance.SecurityServices().GetUser("nobody"))

        Assert.Contains("The User ID or Password is invalid.", fault.Message)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        mServices.WorkOnlineAs("clinic1", "Clinic123?")

        Dim refused = Assert.Throws(Of WebException)(Sub() ServiceInstance.SecurityServices().GetUser("clinic1"))

        Assert.Equal(HttpStatusCode.Unauthorized, CType(refused.Response, HttpWebResponse).StatusCode)
    End Sub

    ''' <summary>Y2: a medical clinic added online comes back from the save with the id it was stored under.</summary>
    <Fact>
    Public Sub AMedicalClinicSavedOnlineComesBackWithItsId()
        Dim clinic As New WIC.Participant.MedicalClinic()
        clinic.AgencyID = "010"
        clinic.MedicalClinicName = "RIVERSIDE FAMILY HEALTH"
        clinic.IsActive = True
        Dim xml As String = Nothing
        Call New Translator().toXML(clinic, xml)

        Dim saved As New WIC.Participant.MedicalClinic()
        Call New Translator().fromXML(ServiceInstance.ParticipantServices().SaveMedicalClinic(xml), CType(saved, Object))

        Assert.True(saved.MedicalClinicId > 0)
        Assert.Equal("RIVERSIDE FAMILY HEALTH", saved.MedicalClinicName)
    End Sub

    <Fact>
    Public Sub SelectClinicFindsAClinicOnlineUnlessTheCentralDatabaseFlagsItOffline()
        ' What Select Clinic (X3) asks: North Clinic has no offline flag, here or at the central server.
        Assert.Equal(WIC.Common.ClinicStatusWithLocks.Online, Instance.SystemServicesAgent.GetClinicStatus("010", "012"))
        Assert.False(Instance.SystemServicesAgent.IsClinicOnline("010", "011"))
    End Sub

End Class
