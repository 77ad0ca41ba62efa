Imports WIC.ServiceAgents

''' <summary>
''' F2/F5, offline at the Central Clinic: a breastfeeding woman certified (045 frmCertifyApplicant clears her
''' pending certification) is issued benefits with her partially breastfed infant's amount (050
''' FoodInstrumentsManager.GetLinkedInfantsBreastfeedingAmount reads her current certification when none is pending);
''' her cleared pending certification was stored as 0, not as no certification, and her sets said '4'.
''' </summary>
Public Class BreastfeedingIssueJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub ACertifiedBreastfeedingWomanIsIssuedHerInfantsAmount()
        AddHousehold("10000601")
        AddMember("20000601", "10000601", "Maria", #5/10/1995#, "B")
        Exec("INSERT INTO POSTPARTUMINFANT (POSTPARTUMID, INFANTNUMBER, GENDER, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING) VALUES (601, 1, 'F', 'Y', 'Y', '2')")
        Dim agent = Instance.ParticipantServicesAgent()
        Dim certification As New WIC.Participant.Certification
        certification.StartDate = Today : certification.AgencyId = "010" : certification.ClinicId = "011" : certification.StateWicId = "20000601"
        certification.WicStatusCode = "B" : certification.ResolveHighRisk = "1" : certification.PostpartumId = 601
        certification = agent.SaveCertification(certification)
        Dim member = agent.GetParticipant("20000601").Member
        member.PendingCertificationId = certification.CertificationId
        agent.SaveMember(member)

        member = agent.GetParticipant("20000601").Member
        member.PendingCertificationId = 0
        member.CertificationId = certification.CertificationId
        agent.SaveMember(member)

        Dim mother = Instance.FoodInstrumentServiceAgent().GetMemberIssuances("10000601").Cast(Of WIC.FoodInstruments.MemberIssuance)().Single()
        Assert.Equal("2", mother.AmountBreastfeedingCode)
    End Sub

End Class
