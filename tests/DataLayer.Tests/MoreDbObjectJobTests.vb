' Checks that the participant services' stored-procedure calls behave as the windows expect: an
' active certification in a household, a question answered under an agency row, a nutrition
' assessment and its risk factors, deleting an assessment contact, and deleting a breastfeeding
' topic. Each class takes the server fixture and passes it to ClinicJobTestBase, which supplies
' Instance, Exec, AddHousehold, AddMember and mServer. Each test seeds rows with ids in the 55xx
' range so they stay apart from other tests' rows. It then makes one agent or manager call and
' asserts either the result or the rows left behind.
Imports WIC.ServiceAgents

''' <summary>
''' Participant Folder > household > EBT account (062 frmHouseholdNew's View EBA opens frmHHEBTAccount, whose save asks
''' ParticipantServicesAgent.HouseholdHasAnActiveCertification over uspHouseholdHasAnActiveCertification).
''' </summary>
Public Class HouseholdActiveCertificationJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' The fixture goes to the base, which holds it as mServer and makes it the database the agents
    ''' use.
    ''' </summary>
    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub OnlyAHouseholdWithACertifiedMemberHasAnActiveCertification()
        AddHousehold("10000551")
        ' Only this member is given the two trailing arguments, an id and a date six months ahead,
        ' and the test expects that to make its household certified.
        AddMember("20000551", "10000551", "Hana", Today.AddYears(-2), "C", 551, Today.AddMonths(6))
        AddMember("20000552", "10000551", "Ivy", Today.AddYears(-3), "C")
        AddHousehold("10000552")
        AddMember("20000553", "10000552", "Jo", Today.AddYears(-2), "C")

        Assert.True(Instance.ParticipantServicesAgent().HouseholdHasAnActiveCertification("10000551"))
        ' The second household's only member lacks those arguments, so it must report no active
        ' certification.
        Assert.False(Instance.ParticipantServicesAgent().HouseholdHasAnActiveCertification("10000552"))
    End Sub

End Class

''' <summary>
''' Nutrition assessment questions by agency (062 frmInterviewAgencyQuestions / frmInterviewAgencyQuestionWizard2 ask
''' ParticipantServicesAgent.CheckInterviewAgencyRecordInUse over uspInterviewAgencyRecordInUse before a row goes).
''' </summary>
Public Class InterviewAgencyRecordInUseJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AQuestionIsInUseOnlyWhereAnAssessmentAnsweredItUnderThatAgencyRow()
        ' Two rows for agency 010 and age category 1 differ only in WICStatus, C against I; only
        ' row 5501 gets an answered item, with question 57 and answer 2.
        Exec("INSERT INTO InterviewAgency (InterviewAgencyID, InterviewID, AgencyID, WICStatus, AgeCategoryID, AmountBreastfeeding) VALUES (5501, 551, '010', 'C', '1', NULL)")
        Exec("INSERT INTO InterviewAgency (InterviewAgencyID, InterviewID, AgencyID, WICStatus, AgeCategoryID, AmountBreastfeeding) VALUES (5502, 552, '010', 'I', '1', NULL)")
        Exec("INSERT INTO NutritionAssessmentContactItem (NutritionAssessmentContactItemID, NutritionAssessmentContactID, InterviewAgencyID, InterviewID, InterviewQuestionID, InterviewAnswerID) VALUES (5501, 5501, 5501, 551, 57, 2)")
        Dim agent = Instance.ParticipantServicesAgent()

        ' Question 57 under status C is in use for answer 0 and answer 2 but not for answer 3;
        ' question 58, or status I, gives false because no item lies under that combination.
        Assert.True(agent.CheckInterviewAgencyRecordInUse("010", "C", "1", Nothing, 57, 0))
        Assert.True(agent.CheckInterviewAgencyRecordInUse("010", "C", "1", Nothing, 57, 2))
        Assert.False(agent.CheckInterviewAgencyRecordInUse("010", "C", "1", Nothing, 57, 3))
        Assert.False(agent.CheckInterviewAgencyRecordInUse("010", "C", "1", Nothing, 58, 0))
        Assert.False(agent.CheckInterviewAgencyRecordInUse("010", "I", "1", Nothing, 57, 0))
    End Sub

End Class

''' <summary>
''' Certification guided script's nutrition assessment step (045 frmCertificationGuidedScript asks
''' ParticipantServicesAgent.GetNutritionAssessmentExists and GetNutritionAssessmentHasRiskFactors for the
''' certification's start date, over uspNutritionAssessmentExists and uspNutritionAssessmentHasRiskFactors).
''' </summary>
Public Class NutritionAssessmentOfCertificationJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheAssessmentAndItsRiskFactorsAreFoundForTheirCertificationOnly()
        ' Contact 5511 has RFAssigned Y and one risk factor, while contact 5512 has RFAssigned N
        ' and none, both with the same certification start.
        Exec("INSERT INTO NutritionAssessmentContact (NutritionAssessmentContactID, StateWICID, ContactDate, CertStartDate, RFAssigned) VALUES (5511, '20000561', '2026-03-02', '2026-03-02', 'Y')")
        Exec("INSERT INTO NutritionAssessmentContactItemRiskFactor (NutritionAssessmentContactItemRiskFactorID, NutritionAssessmentContactID, NutritionAssessmentContactItemID, InterviewAgencyID, RiskFactorID) VALUES (5511, 5511, 5511, 5501, '201')")
        Exec("INSERT INTO NutritionAssessmentContact (NutritionAssessmentContactID, StateWICID, ContactDate, CertStartDate, RFAssigned) VALUES (5512, '20000562', '2026-03-02', '2026-03-02', 'N')")
        Dim agent = Instance.ParticipantServicesAgent()

        ' The assessment is found only for its own certification start; the same member a year
        ' earlier gives false.
        Assert.True(agent.GetNutritionAssessmentExists("20000561", New Date(2026, 3, 2), Date.MinValue))
        Assert.False(agent.GetNutritionAssessmentExists("20000561", New Date(2025, 3, 2), Date.MinValue))
        Assert.True(agent.GetNutritionAssessmentHasRiskFactors("20000561", New Date(2026, 3, 2), Date.MinValue))
        ' The second member's contact exists, but with no risk factor rows its risk-factor check
        ' is false.
        Assert.True(agent.GetNutritionAssessmentExists("20000562", New Date(2026, 3, 2), Date.MinValue))
        Assert.False(agent.GetNutritionAssessmentHasRiskFactors("20000562", New Date(2026, 3, 2), Date.MinValue))
    End Sub

End Class

''' <summary>
''' Participant Folder > Nutrition Assessment tab, deleting a contact (062 ctlInterviewAgencyTab calls
''' ParticipantServicesAgent.DeleteNutritionAssessmentContact over uspNutritionAssessmentDeleteContact).
''' </summary>
Public Class NutritionAssessmentDeleteContactJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub OnlyTheContactOfThatDayGoesWithItsAnswersAndRiskFactors()
        ' Two contacts share a member and a certification start but fall on different contact
        ' days, and each gets one item and one risk factor that reuse its id.
        For Each c In {New With {.Id = 5521, .Day = "2026-03-02"}, New With {.Id = 5522, .Day = "2026-04-06"}}
            Exec("INSERT INTO NutritionAssessmentContact (NutritionAssessmentContactID, StateWICID, ContactDate, CertStartDate, RFAssigned) VALUES ({0}, '20000571', '{1}', '2026-03-02', 'Y')", c.Id, c.Day)
            Exec("INSERT INTO NutritionAssessmentContactItem (NutritionAssessmentContactItemID, NutritionAssessmentContactID, InterviewAgencyID, InterviewID, InterviewQuestionID, InterviewAnswerID) VALUES ({0}, {0}, 5501, 551, 57, 2)", c.Id)
            Exec("INSERT INTO NutritionAssessmentContactItemRiskFactor (NutritionAssessmentContactItemRiskFactorID, NutritionAssessmentContactID, NutritionAssessmentContactItemID, InterviewAgencyID, RiskFactorID) VALUES ({0}, {0}, {0}, 5501, '201')", c.Id)
        Next

        ' The date passed is the first contact's day, so only 5521 and its rows should be deleted.
        Instance.ParticipantServicesAgent().DeleteNutritionAssessmentContact("20000571", New Date(2026, 3, 2))

        Dim db = mServer.NewHelper()
        ' "1:5522" is the row count and the largest id left; the same value in all three tables
        ' shows that only the other day's contact, item and risk factor remain.
        Assert.Equal("1:5522", db.ExecuteScalar("SELECT CAST(COUNT(*) AS varchar(9)) + ':' + CAST(MAX(NutritionAssessmentContactID) AS varchar(9)) FROM NutritionAssessmentContact WHERE StateWICID = '20000571'").ToString())
        Assert.Equal("1:5522", db.ExecuteScalar("SELECT CAST(COUNT(*) AS varchar(9)) + ':' + CAST(MAX(NutritionAssessmentContactID) AS varchar(9)) FROM NutritionAssessmentContactItem WHERE NutritionAssessmentContactItemID IN (5521, 5522)").ToString())
        Assert.Equal("1:5522", db.ExecuteScalar("SELECT CAST(COUNT(*) AS varchar(9)) + ':' + CAST(MAX(NutritionAssessmentContactID) AS varchar(9)) FROM NutritionAssessmentContactItemRiskFactor WHERE NutritionAssessmentContactItemRiskFactorID IN (5521, 5522)").ToString())
    End Sub

End Class

''' <summary>
''' Reference utility > breastfeeding contact topics, delete a topic (066 frmBFContactTopics; the services hand it to
''' ParticipantManager.DeleteBFContactTopic, which first calls uspDeleteBFCounselorContactTopics).
''' </summary>
Public Class DeleteBFContactTopicJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheTopicsUsesInCounselorContactsGoWithIt()
        ' Both topics are linked to counselor contact 5531, so deleting one must remove just its
        ' link.
        For Each topicId In {551, 552}
            Exec("INSERT INTO BFCONTACTTOPIC (BFCONTACTTOPICID, DESCRIPTION, ACTIVE) VALUES ({0}, 'Topic {0}', 'Y')", topicId)
            Exec("INSERT INTO BFCOUNSELORCONTACTTOPIC (BFCOUNSELORCONTACTID, BFCONTACTTOPICID) VALUES (5531, {0})", topicId)
        Next
        Dim topic As New WIC.Breastfeeding.BFContactTopic
        ' Only the id is set, and it is the id the delete works from.
        topic.BFContactTopicId = 551

        Dim manager As New WIC.Participant.ParticipantManager
        manager.DeleteBFContactTopic(topic)

        Dim db = mServer.NewHelper()
        ' "552:1" means one link is left under contact 5531, and it belongs to the topic that was
        ' not deleted.
        Assert.Equal("552:1", db.ExecuteScalar("SELECT CAST(MAX(BFCONTACTTOPICID) AS varchar(9)) + ':' + CAST(COUNT(*) AS varchar(9)) FROM BFCOUNSELORCONTACTTOPIC WHERE BFCOUNSELORCONTACTID = 5531").ToString())
    End Sub

End Class
