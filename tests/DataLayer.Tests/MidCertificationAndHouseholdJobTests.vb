' Exercises the participant service agent's mid-certification calls (start, remove, complete and
' create) and its household-member lookup, against rows seeded through the ClinicJobTestBase
' helpers. AddCertifiedChildWithAssessment builds a certification, its mid-certification record
' and fifteen history steps, all keyed by one id. A test then passes that id to
' UpdateMidCertificationAssessment and GetCertHistoryControl. Outcomes are read back through the
' agent's GetParticipant, GetCertHistoryControl and GetOtherHouseHoldMembers rather than from the
' tables.
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports MidCertificationUpdateMode = WIC.Common.Enums.MidCertificationUpdateMode

''' <summary>
''' F4 the mid-certification assessment of a child certified five months ago (045 frmMidCertificationAssessmentGuidedScript
''' starts and ends it, 011 frmParticipantFolder removes it: UpdateMidCertificationAssessment), and the household's other
''' members the guided scripts offer after certifying (GetOtherHouseHoldMembers).
''' </summary>
Public Class MidCertificationAndHouseholdJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>A child certified from five months ago (certification and assessment id) with her assessment due next month, as uspCreateMidCertificationRecord makes it.</summary>
    Private Sub AddCertifiedChildWithAssessment(householdId As String, wicId As String, id As Integer)
        ' The certification starts five months ago and ends twelve months after that; the
        ' assessment falls due six months after the start, one month from today.
        Dim certStart As Date = Today.AddMonths(-5)
        AddHousehold(householdId)
        AddMember(wicId, householdId, "Cody", Today.AddYears(-3), "C", id, certStart.AddMonths(12))
        ' Exec fills the {n} placeholders from its arguments; the same id serves as certification
        ' id and mid-certification id.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ({3}, '{0}', '{1:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '{2:yyyy-MM-dd}', '3', '010', '011', 'C', 'setup', '{1:yyyy-MM-dd}', 'N')", wicId, certStart, certStart.AddMonths(12), id)
        Exec("INSERT INTO MIDCERTIFICATION (MidCertificationID, CertificationID, DueDate, CreateUserID, CreateDTTM) VALUES ({2}, {2}, '{0:yyyy-MM-dd}', 'setup', '{1:yyyy-MM-dd}')", certStart.AddMonths(6), certStart, id)
        For stepId As Integer = 1 To 15
            ' History ids are id * 100 + step, so for id 900 steps 1 to 15 get ids 90001 to 90015,
            ' all unacknowledged.
            Exec("INSERT INTO CertHistory (CertHistoryID, MidCertificationID, CertStepID, StepAcknowledged, CreateUserId, CreateDTTM) VALUES ({0}, {3}, '{1}', 'N', 'setup', '{2:yyyy-MM-dd}')", id * 100 + stepId, stepId, certStart, id)
        Next
    End Sub

    <Fact>
    Public Sub AnAssessmentStartedAndRemovedLosesItsStepsAndOneStartedAgainIsCompleted()
        AddCertifiedChildWithAssessment("10000001", "20000001", 900)
        Dim agent = Instance.ParticipantServicesAgent()

        ' The modes go StartDate, Remove, StartDate, CompletedDate in that order, each checked
        ' before the next.
        agent.UpdateMidCertificationAssessment(900, MidCertificationUpdateMode.StartDate, "clinic1", Now.ToString)
        ' Step 1 is acknowledged by raw SQL so that Remove can be seen clearing it.
        Exec("UPDATE CertHistory SET StepAcknowledged = 'Y' WHERE CertHistoryID = 90001")   ' the Demographics step done
        Assert.Equal(Today, agent.GetParticipant("20000001").MidCertificationAssessment.StartDate.Date)
        Assert.True(agent.GetCertHistoryControl(900, WIC.Common.Enums.CGSMode.MidCertificationAssessment).IsDemographicsEntered)

        agent.UpdateMidCertificationAssessment(900, MidCertificationUpdateMode.Remove, "clinic1", Now.ToString)
        ' Remove empties StartDate and sets the acknowledged step back, so IsDemographicsEntered
        ' turns False.
        Assert.Equal(Nothing, agent.GetParticipant("20000001").MidCertificationAssessment.StartDate)
        Assert.False(agent.GetCertHistoryControl(900, WIC.Common.Enums.CGSMode.MidCertificationAssessment).IsDemographicsEntered)

        ' The assessment is started again before it is completed; completion records today's date
        ' and the user passed.
        agent.UpdateMidCertificationAssessment(900, MidCertificationUpdateMode.StartDate, "clinic1", Now.ToString)
        agent.UpdateMidCertificationAssessment(900, MidCertificationUpdateMode.CompletedDate, "clinic1", Now.ToString)
        Dim completed = agent.GetParticipant("20000001").MidCertificationAssessment
        Assert.Equal(Today, completed.CompletedDate.Date)
        Assert.Equal("clinic1", completed.CompletedUserID)
    End Sub

    ''' <summary>045 frmCertifyApplicant's OK for an infant certified at two months (not within 30 days of her first birthday).</summary>
    <Fact>
    Public Sub AnInfantsAssessmentIsDueTheRulesMonthsAfterHerBirth()
        AddHousehold("10000021")
        ' The certification ends ten months from today, which is twelve months after the birth two
        ' months ago.
        AddMember("20000021", "10000021", "Ivy", Today.AddMonths(-2), "I", 920, Today.AddMonths(10))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (920, '20000021', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', '010', '011', 'I', 'setup', '{0:yyyy-MM-dd}', 'N')", Today, Today.AddMonths(10))
        Dim agent = Instance.ParticipantServicesAgent()

        agent.CreateMidCertificationRecord(920, 6, "clinic1", Now.ToString, "test", False)

        ' The due date is birth plus the 6 months passed in, four months from today, not
        ' certification start plus six.
        Assert.Equal(Today.AddMonths(-2).AddMonths(6), agent.GetParticipant("20000021").MidCertificationAssessment.DueDate.Date)
    End Sub

    <Fact>
    Public Sub TheOtherMembersAreOfferedWithTheirCertificationsDates()
        AddCertifiedChildWithAssessment("10000011", "20000011", 910)
        AddMember("20000012", "10000011", "Dana", Today.AddYears(-2), "C")
        AddMember("20000013", "10000011", "Ann", Today.AddYears(-30), "P")

        ' The member asked about is left out of the answer; sorting by StateWicId fixes which
        ' index is which member.
        Dim others = Instance.ParticipantServicesAgent().GetOtherHouseHoldMembers("20000012", "10000011", False).Cast(Of HouseHoldMemberItem)().OrderBy(Function(m) m.StateWicId).ToList()

        Assert.Equal({"20000011", "20000013"}, others.Select(Function(m) m.StateWicId))
        Assert.Equal(Today.AddMonths(-5), others(0).CertStartDate)
        ' The status comes back as the word Child, not the code C.
        Assert.Equal("Child", others(0).WicStatus)
        ' The member who has no CERTCONTACT row has no CertStartDate.
        Assert.Equal(Nothing, others(1).CertStartDate)
    End Sub

End Class
