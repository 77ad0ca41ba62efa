' Seeds members, pregnancies, food instrument sets and survey answers through the
' ClinicJobTestBase helpers and raw SQL, then calls one CaseLoadManager report method per test.
' The single item returned is joined with colons into one string, so all its fields are checked in
' one assertion. Every report period lies in 2031 and matches the dates given to the seeded rows.
Imports WIC.CaseloadMgmt

''' <summary>
''' The state office reports Medicaid Adjunctive Eligibility, Newly Enrolled Pregnant Women by Trimester,
''' Participant Insurance Type and Survey Results (044 CaseLoadManager) count the rows the program keeps (MEMBER,
''' PREGNANCY, HOUSEHOLD, FOODINSTRUMENTSET, the survey's respondents and answers).
''' </summary>
Public Class MedicaidAndSurveyReportTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub MedicaidAdjunctiveCountsTheMonthsCertificationsAndThoseOnMedicaid()
        AddHousehold("55900001")
        AddMember("55900011", "55900001", "Mia", New Date(2001, 5, 1), "P")
        AddMember("55900012", "55900001", "Ava", New Date(2028, 2, 1), "C")
        AddMember("55900013", "55900001", "Eli", New Date(2029, 4, 1), "C")
        ' In March 2031 the second member is about three years old and the third about one year
        ' eleven months. That is why the expected string counts one Medicaid child under Child34,
        ' one child without Medicaid under Child12 and one pregnant woman on Medicaid.
        Exec("UPDATE MEMBER SET CERTSTARTDATE = '2031-03-02', MEDICAID = 'Y' WHERE STATEWICID IN ('55900011', '55900012')")
        Exec("UPDATE MEMBER SET CERTSTARTDATE = '2031-03-09' WHERE STATEWICID = '55900013'")

        Dim item = New CaseLoadManager().GetMedicaidAdjunctiveItems(New Date(2031, 3, 1), New Date(2031, 3, 31)).Cast(Of MedicaidAdjunctiveListItem)().Single()

        Assert.Equal("011:1:1:1:1:0:1:0", String.Join(":", item.ServiceSiteId, item.PregnantCnt, item.MedPregnantCnt, item.Child34Cnt, item.MedChild34Cnt, item.MedChild12Cnt, item.Child12Cnt, item.InfantCount))
    End Sub

    <Fact>
    Public Sub NewlyEnrolledPregnantWomenAreCountedByTheirTrimestersOfEnrollmentAndPrenatalCare()
        AddHousehold("55900002")
        AddMember("55900021", "55900002", "Zoe", New Date(2002, 5, 1), "P")
        Exec("UPDATE MEMBER SET CERTSTARTDATE = '2031-04-10' WHERE STATEWICID = '55900021'")
        ' Enrolment on 2031-04-10 falls about fourteen weeks after the LMP start of 2031-01-01,
        ' and prenatal care began in month-year 022031; the expected counts put her under
        ' Trimester21 only.
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, LMPSTART, PRENATALCAREBEGANDATE, NOPRENATALCARE) VALUES (55921, '55900021', '2031-01-01', '022031', 'N')")

        Dim item = New CaseLoadManager().GetNewlyEnrolledPregnancyTrimesterDetailItems("010", New Date(2031, 4, 1), New Date(2031, 4, 30), WIC.Common.StateOfficeReportEnum.ByAgency).Cast(Of NewlyEnrolledPregnancyTrimesterDetailListItem)().Single()

        Assert.Equal("010:1:0:0", String.Join(":", item.AgencyId, item.Trimester21, item.Trimester11, item.Trimester2N))
    End Sub

    <Fact>
    Public Sub InsuranceTypeCountsTheMonthsParticipantsByInsurance()
        AddHousehold("55900003")
        AddMember("55900031", "55900003", "Ivy", New Date(2030, 5, 1), "I")
        Exec("UPDATE MEMBER SET INSURANCETYPE = '1' WHERE STATEWICID = '55900031'")
        ' Two sets for the same infant in participation month 203105 must still count her once, as
        ' CountInfants 1 for May 2031 shows.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, WICSTATUS, PARTICIPATIONDATE) VALUES (55931, '55900031', 'I', '203105'), (55932, '55900031', 'I', '203105')")

        Dim item = New CaseLoadManager().GetParticipantInsuranceTypeItems(5, 2031).Cast(Of ParticipantInsuranceTypeListItem)().Single()

        ' Insurance type '1' is expected back as count code 001 with the description Medicaid.
        Assert.Equal("001:Medicaid:1:0", String.Join(":", item.CountCode, item.InsuranceDecription, item.CountInfants, item.CountChildren))
    End Sub

    <Fact>
    Public Sub SurveyResultsListTheAnswersKeptInThePeriodWithTheirQuestions()
        Exec("INSERT INTO SURVEYQUESTION (SURVEYID, QUESTIONNBR, LANGUAGECD, QUESTIONTEXT) VALUES (559, 1, 'E', 'Were you served promptly?')")
        Exec("INSERT INTO SurveyRespondent (RESPONDENTID, SURVEYID, LANGUAGECD, AGENCYID, SERVICESITEID) VALUES (5591, 559, 'E', '010', '011')")
        ' The answer is dated inside the June 2031 period asked for, and its respondent carries
        ' agency 010, whose name the item reports.
        Exec("INSERT INTO SurveyResponse (RESPONDENTID, SURVEYID, QUESTIONNBR, LANGUAGECD, ANSWERCD, CREATEDTTM) VALUES (5591, 559, 1, 'E', 'Y', '2031-06-15 10:00:00.000')")

        Dim item = New CaseLoadManager().GetSurveyResults(New Date(2031, 6, 1), New Date(2031, 6, 30)).Cast(Of WIC.Utilities.SurveyResultsListItem)().Single()

        Assert.Equal("Were you served promptly?:Y:5591:Central Agency", String.Join(":", item.QuestionText, item.AnswerCd, item.RespondentId, item.AgencyName))
    End Sub

End Class
