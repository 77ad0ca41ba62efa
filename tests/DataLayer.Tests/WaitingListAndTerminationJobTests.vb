Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' P6 Manage the waiting list (062 frmWaitingListManager; applicants put on it by 030 frmPrescreenApplicant): an entry
''' added (SaveWaitingList(WaitingList)) is listed (GetWaitingListItems) until it is removed with a reason
''' (SaveWaitingList with reasonRemoved) or activated (DeleteWaitingList), and activating with a notice queues her
''' activation notice (GetWaitingListActivationListItems); "may be eligible as of" keeps the best priority still waiting.
''' </summary>
Public Class WaitingListJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>As frmPrescreenApplicant fills the entry in when the applicant is put on the list.</summary>
    Private Shared Sub PutOnList(wicId As String, priority As String)
        Dim entry As New WaitingList
        entry.StateWicId = wicId : entry.AddedDate = Date.Now : entry.Priority = priority : entry.HasVocdocument = False
        entry.ModifyUserId = ApplicationManager.CurrentStaffMember.Identity.Name
        Instance.ParticipantServicesAgent().SaveWaitingList(entry)
    End Sub

    Private Shared Function Listed() As List(Of WaitingListItem)
        Return Instance.ParticipantServicesAgent().GetWaitingListItems().Cast(Of WaitingListItem)().OrderBy(Function(i) i.StateWicId).ToList()
    End Function

    <Fact>
    Public Sub AnEntryIsListedUntilRemovedOrActivatedAndActivatingQueuesHerNotice()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P")
        AddMember("20000002", "10000001", "Cody", Today.AddYears(-2), "C")
        AddMember("20000003", "10000001", "Dee", Today.AddYears(-1), "C")
        PutOnList("20000001", "1") : PutOnList("20000002", "3") : PutOnList("20000003", "5")
        Dim agent = Instance.ParticipantServicesAgent()

        Dim items = Listed()
        Assert.Equal({"20000001", "20000002", "20000003"}, items.Select(Function(i) i.StateWicId))
        Assert.Equal({"1", "3", "5"}, items.Select(Function(i) i.Priority))
        Assert.Equal("Lee, Ann", items(0).ParticipantName)
        Assert.Equal("011", items(0).ClinicId)
        Assert.Equal("1", agent.GetLowestUnservedPriority(Today.AddDays(30)))

        agent.SaveWaitingList(items(1).StateWicId, items(1).AddedDate, "A")                  ' Remove, with a reason
        agent.DeleteWaitingList(items(0).StateWicId, items(0).AddedDate, True)              ' Activate, notice queued

        Assert.Equal({"20000003"}, Listed().Select(Function(i) i.StateWicId))
        Assert.Equal("5", agent.GetLowestUnservedPriority(Today.AddDays(30)))
        Dim notices = agent.GetWaitingListActivationListItems(String.Empty).Cast(Of WaitingListActivationListItem)().ToList()
        Assert.Equal({"20000001"}, notices.Select(Function(n) n.StateWicId))
        Assert.Equal("Capital City", notices(0).HouseholdCity)
        Assert.True(notices(0).IsActivationNoticeQueued)
    End Sub

    ''' <summary>
    ''' As frmPrescreenApplicant asks on saving, under the shipped profile (priority 6 no longer served): a postpartum
    ''' woman who does not breastfeed goes on the list, an infant does not, nor does she with a VOC document.
    ''' </summary>
    <Fact>
    Public Sub AnApplicantAtAnUnservedPriorityMeetsTheWaitingListCriteria()
        Dim agent = Instance.ParticipantServicesAgent()

        Assert.True(agent.VerifyWaitingListCriteria("N", Today.AddYears(-25), False, ""))
        Assert.False(agent.VerifyWaitingListCriteria("I", Today.AddMonths(-2), False, ""))
        Assert.False(agent.VerifyWaitingListCriteria("N", Today.AddYears(-25), True, ""))
    End Sub

    ''' <summary>
    ''' Show Top (frmWaitingListManager's Refresh View) asked for one entry fewer than the list holds: that many are shown.
    ''' </summary>
    <Fact>
    Public Sub ShowTopShowsTheNumberOfEntriesAsked()
        AddHousehold("10000021")
        AddMember("20000021", "10000021", "Gia", Today.AddYears(-28), "P")
        AddMember("20000022", "10000021", "Hal", Today.AddYears(-3), "C")
        PutOnList("20000021", "1") : PutOnList("20000022", "3")
        Using window As New WIC.Windows.Participant.frmWaitingListManager
            window.Show()
            Dim find = Function(name As String) window.Controls.Find(name, True).Single()
            Dim entries = CType(find("nudEntries"), System.Windows.Forms.NumericUpDown)
            CType(find("chkShowtop"), System.Windows.Forms.CheckBox).Checked = True
            entries.Value = entries.Maximum
            CType(find("btnRefreshView"), System.Windows.Forms.Button).PerformClick()
            Dim listed As Integer = CInt(find("lblTotalValue").Text)
            entries.Value = listed - 1
            CType(find("btnRefreshView"), System.Windows.Forms.Button).PerformClick()
            Assert.Equal(CStr(listed - 1), find("lblTotalValue").Text)
        End Using
    End Sub
End Class

''' <summary>
''' F11 End participation (011 frmTerminateParticipant; Reinstate in frmParticipantFolder.ReinstateParticipant): a
''' participant terminated with a reason (SaveParticipant) is stored terminated with her certification ended for that
''' reason, and reinstating her (GetMember, GetCertification, SaveParticipant) undoes both.
''' </summary>
Public Class TerminationJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>F3/F11 a breastfeeding mother certified from her VOC document (062 frmVocCert), with no postpartum period yet
    ''' (uspGetPostpartum finds none): certified, so the folder offers her termination.</summary>
    <Fact>
    Public Sub ABreastfeedingMotherWithNoPostpartumPeriodIsCertifiedFromHerVoc()
        AddHousehold("10000012")
        AddMember("20000012", "10000012", "Rosa", Today.AddYears(-30), "B")
        Instance.ParticipantServicesAgent().CertifyFromVoc("20000012", "B", Today.AddMonths(6), "5", False, Nothing, Nothing, Today.AddDays(-21), 1, True)
        Assert.Equal("B", CStr(mServer.NewHelper().ExecuteScalar("SELECT CERTWICSTATUS FROM CERTCONTACT WHERE STATEWICID = '20000012'")))
    End Sub

    <Fact>
    Public Sub ATerminatedParticipantKeepsHerReasonUntilReinstated()
        AddHousehold("10000011")
        AddMember("20000011", "10000011", "Eve", Today.AddYears(-25), "P", 1, Today.AddMonths(5))
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, EXPDELIVDATE, BFAMTDURINGPREG, CREATEUSERID, CREATEDTTM) VALUES (501, '20000011', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '4', 'setup', '{0:yyyy-MM-dd}')", Today.AddMonths(-1), Today.AddMonths(4))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, PREGNANCYID, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (1, '20000011', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', 501, '010', '011', 'P', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", Today.AddMonths(-1), Today.AddMonths(5))
        Dim agent = Instance.ParticipantServicesAgent()

        ' frmTerminateParticipant.btnOK_Click
        Dim participant = agent.GetParticipant("20000011")
        participant.Member.TerminatedDate = Today : participant.Member.IsTerminated = True
        participant.Member.HasVocDocument = True : participant.Member.HasValidCertification = False
        participant.Certification.TerminationReasonCode = "M"
        participant.Certification.CreateTerminationNotice = False
        participant.Certification.TerminationDate = Today
        participant.CompactData()
        agent.SaveParticipant(participant)

        Dim stored = agent.GetParticipant("20000011")
        Assert.True(stored.Member.IsTerminated)
        Assert.False(stored.Member.HasValidCertification)
        Assert.Equal(Today, stored.Member.TerminatedDate)
        Assert.Equal("M", agent.GetCertification(1).TerminationReasonCode)
        Assert.Equal(Today, agent.GetCertification(1).TerminationDate)

        ' frmParticipantFolder.ReinstateParticipant
        Dim member = agent.GetMember("20000011")
        Dim certification = agent.GetCertification(stored.Member.CertificationId)
        certification.TerminationDate = DateTime.MinValue : certification.TerminationReasonCode = String.Empty
        member.TerminatedDate = DateTime.MinValue : member.IsTerminated = False
        member.HasValidCertification = True : member.HasVocDocument = False
        stored.Member = member : stored.Certification = certification
        stored.Certification.AgencyId = "010" : stored.Certification.ClinicId = "011"
        agent.SaveParticipant(stored)

        Dim reinstated = agent.GetParticipant("20000011")
        Assert.False(reinstated.Member.IsTerminated)
        Assert.True(reinstated.Member.HasValidCertification)
        Assert.Equal(DateTime.MinValue, agent.GetCertification(1).TerminationDate)
        Assert.Equal(String.Empty, agent.GetCertification(1).TerminationReasonCode.Trim())
    End Sub

    ''' <summary>F3 an income screening that finds the household over income (055 SaveIncomeContact) ends her valid
    ''' certification for the reason it passes, Ineligible ("3").</summary>
    <Fact>
    Public Sub ACertificationEndedForIncomeKeepsTheReasonPassed()
        AddHousehold("10000013")
        AddMember("20000013", "10000013", "Ivy", Today.AddYears(-3), "C", 13, Today.AddMonths(5))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (13, '20000013', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '3', '010', '011', 'C', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", Today.AddMonths(-1), Today.AddMonths(5))

        Call New ParticipantManager().TerminateCertification(13, Today, "3", False)

        Assert.Equal("3", Instance.ParticipantServicesAgent().GetCertification(13).TerminationReasonCode)
    End Sub

    ''' <summary>
    ''' F11 Generate Notice to PBF Mom (frmParticipantFolder.SetPbfMomMenuEnabledState): offered for a breastfeeding mother
    ''' whose infants' highest breastfeeding amount is "5", the amount the infant page sets as the list's some breastfeeding.
    ''' </summary>
    <Fact>
    Public Sub TheNoticeToTheMotherIsOfferedWhenHerInfantIsSomeBreastfed()
        AddHousehold("10000071")
        AddMember("20000071", "10000071", "Rosa", Today.AddYears(-30), "B")
        Dim some As String = CStr(mServer.NewHelper().ExecuteScalar("SELECT EXTERNALID FROM REFERENCEDICTIONARY WHERE CATEGORY = 'BFAMOUNT' AND DESCRIPTION LIKE 'Some breastfeeding%'"))
        Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, PREGNANCYID, ACTDELIVDATE) VALUES (71, '20000071', 0, '{0:yyyy-MM-dd}')", Today.AddMonths(-2))
        Exec("INSERT INTO POSTPARTUMINFANT (POSTPARTUMID, INFANTNUMBER, GENDER, WEIGHTPOUNDS, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING, STATEWICID) VALUES (71, 1, 'F', 7, 'Y', 'Y', '{0}', '20000072')", some)

        Dim mother = Instance.ParticipantServicesAgent().GetParticipant("20000071")

        Assert.Equal(WIC.Common.Enums.WicStatusCode.BreastFeeding, mother.Member.WicStatusCode)
        Assert.Equal("5", mother.GetMaximumBreastfeedingAmountOfAllInfants())
    End Sub
End Class
