Imports WIC.Participant
Imports WIC.ServiceAgents

''' <summary>
''' F1 Nutrition Assessment tab: a pregnant woman's new contact (as 062 frmInterviewAgencyContact loads it) is
''' asked the shipped state assessment's two questions, the short answer first.
''' </summary>
Public Class NutritionAssessmentContactJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub ANewContactOfAPregnantWomanAsksTheStateAssessmentsQuestions()
        Dim contact As New NutritionAssessmentContactPackage
        contact.Package = Instance.ParticipantServicesAgent().GetInterviewAgencyPackageData(
            pAgencyIDs:="010,000", pWicStatusIDs:="P", pAgeCategoryIDs:="1", pBreastfeedingAmountIDs:="4")
        contact.Sort(Today)
        contact.MoveNext()

        Assert.Equal(2, contact.QuestionCount)
        Assert.Equal("SA", contact.Question.QuestionType)
    End Sub

    ''' <summary>A saved contact reopened (GetNutritionAssessmentContacts): its comment and short answer come with their ids.</summary>
    <Fact>
    Public Sub ASavedContactsCommentAndShortAnswerAreReadWithTheirIds()
        Exec("INSERT INTO NutritionAssessmentContact (NutritionAssessmentContactID, StateWICID, ContactDate, RFAssigned) VALUES (5571, '20055071', '{0:yyyy-MM-dd}', 'N')", Today)
        Exec("INSERT INTO NutritionAssessmentContactItem (NutritionAssessmentContactItemID, NutritionAssessmentContactID, InterviewAgencyID, InterviewID, InterviewQuestionID, InterviewShortAnswerID, InterviewCommentID) VALUES (5571, 5571, 1, 5501, 1, 5572, 5573)")
        Exec("INSERT INTO InterviewShortAnswer (InterviewShortAnswerID, Description) VALUES (5572, 'three cups')")
        Exec("INSERT INTO InterviewComment (InterviewCommentID, Description) VALUES (5573, 'eats well')")

        Dim package = Instance.ParticipantServicesAgent().GetNutritionAssessmentContacts("20055071")

        Assert.Equal({"5572 three cups"}, package.ShortAnswers.Cast(Of WIC.Common.InterviewShortAnswer)().Select(Function(a) a.ID & " " & a.Description))
        Assert.Equal({"5573 eats well"}, package.Comments.Cast(Of WIC.Common.InterviewComment)().Select(Function(c) c.ID & " " & c.Description))
    End Sub

    ''' <summary>A new contact's id reserved from the database (GetNextNutritionAssessmentValue offline): each call reserves the next one.</summary>
    <Fact>
    Public Sub ANewContactsIdIsReservedFromTheDatabase()
        Dim first = Instance.ParticipantServicesAgent().GetNextNutritionAssessmentValue(GetType(NutritionAssessmentContact).Name)

        Assert.Equal(first - 1, Instance.ParticipantServicesAgent().GetNextNutritionAssessmentValue(GetType(NutritionAssessmentContact).Name))
    End Sub
End Class
