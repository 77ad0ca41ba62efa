Imports WIC.Participant
Imports WIC.ServiceAgents

''' <summary>
''' Issue 55, F1 Nutrition Assessment tab: a pregnant woman's new contact (as 062 frmInterviewAgencyContact loads it) is
''' asked the shipped state assessment's two questions, the short answer first.
''' </summary>
Public Class H55eTests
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
End Class
