Imports WIC.ServiceAgents

''' <summary>
''' F2 certification guided script: the Demographics step (045 frmCertificationStep, 062 ctlDemographics)
''' hands the category chosen back to the member, so a change from Pregnant to Breastfeeding is seen as a category change.
''' </summary>
Public Class CertificationDemographicsStepJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheCategoryChosenOnTheCertificationDemographicsStepIsHandedBackToTheMember()
        AddHousehold("10055501")
        AddMember("20055501", "10055501", "Ada", Today.AddYears(-28), "P")
        ' Her certification started as the folder starts one (pending: no end date yet).
        Dim agent = Instance.ParticipantServicesAgent()
        Dim certification As New WIC.Participant.Certification
        certification.StartDate = Today : certification.AgencyId = "010" : certification.ClinicId = "011" : certification.StateWicId = "20055501"
        certification.WicStatusCode = "P" : certification.ResolveHighRisk = "1"
        certification = agent.SaveCertification(certification)
        Dim member = agent.GetParticipant("20055501").Member
        member.PendingCertificationId = certification.CertificationId
        agent.SaveMember(member)
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), page As New WIC.Windows.Participant.ctlDemographics()
            page.Mode = WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
            page.IsViewOnly = False
            page.Initialize()
            page.Participant = agent.GetParticipant("20055501")
            form.Controls.Add(page)
            form.Show()
            CType(page.Controls.Find("cboWICStatus", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = "B"

            Assert.Equal("B", page.Participant.Member.WicStatusCode)
        End Using
    End Sub
End Class
